' Windows Forms code behind an account-based entry form with a 400-row item grid. It looks up
' accounts in treetable by code (TextBox2) or by a second name field (TextBox20), shows partial
' matches in ListBox2, and copies the chosen account's settings into the form. Other methods load
' account, branch-filtered and store lists into combo boxes and grid columns, and read an exchange
' rate from the currency table. Flag fields (dao, ado, dooo_103) pass one-shot or in-progress
' signals between methods. Lap_datagridveiw1 must run before the grid cursor is placed, since its
' cr11 result picks the row.
Imports DevComponents.DotNetBar
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Private strsql11 As String
    Private strSQL As String
    Private strSQL2 As String
    Private data_adapter11 As SqlClient.SqlDataAdapter
    Private data_adapter As SqlClient.SqlDataAdapter
    Private data_set11 As DataSet
    Private data_set As DataSet
    ''' <summary>
    ''' Hold the current row of the matching data set; each is overwritten by the next query that
    ''' uses it.
    ''' </summary>
    Private data_row11, data_row2, data_row1, data_row As DataRow
    Private kk11 As Integer
    Public Lode_inv As String
    Private strSQL1 As String
    Private data_adapter2 As SqlClient.SqlDataAdapter
    Private data_set2 As DataSet
    Private kk2 As Integer
    Private data_adapter1 As SqlClient.SqlDataAdapter
    Private data_set1 As DataSet
    Private kk1, i As Integer
    Private name1 As String
    Private now_orderz As String
    Private acount_exist As Integer
    ''' <summary>
    ''' When "1", the next Lod_c4 call resets it to "0" and returns without reloading, so one load
    ''' is skipped.
    ''' </summary>
    Private ado As Integer
    Private dao As Integer
    ''' <summary>
    ''' Holds 2 only while Cler_datagrid adds its blank rows and 1 afterwards, so code that reads it
    ''' during that add sees 2.
    ''' </summary>
    Public dooo_103 As Integer
    Private kk As Integer
    Private datese22 As String
    ''' <summary>
    ''' Selects which setup message Mony_acounts shows when its table query fails: 1 to 5, anything
    ''' else shows none.
    ''' </summary>
    Private msg2 As Integer

    ''' <summary>
    ''' Set by Acc_price from the matched account's trea1 and trea2; coos2 decides whether the
    ''' discount controls are switched on.
    ''' </summary>
    Private coust_p, coos2 As String
    Public cli As Integer

    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The name passes through Modify_table three times, and the result is used as a table name. A
    ''' failed query means the table is not usable, so the form closes.
    ''' </summary>
    Private Sub Mony_acounts(ByVal m_acount As String)
        Try
            ' These locals shadow the class fields of the same names, so this check leaves the
            ' shared adapter and data set untouched.
            Dim strSQL1 As String
            Dim data_adapter1 As SqlClient.SqlDataAdapter
            Dim data_set1 As DataSet = New DataSet


            strSQL1 = Modify_table(m_acount)
            strSQL1 = Modify_table(strSQL1)
            strSQL1 = Modify_table(strSQL1)

            Try
                ' Only reachability matters: the filled data set is never read, and a missing
                ' table is detected by the exception.
                strSQL1 = "select top 1 * from " & strSQL1 & ""

                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)


            Catch ex As Exception
                ' Each msg2 value has its own message. The form closes whether or not a message is
                ' shown.
                If msg2 = "1" Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 2 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الصندوق الافتراضي للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 3 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب ذمم فواتير المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 4 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب الخصم الممنوح للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf msg2 = 5 Then
                    MsgBox("الرجاء التأكد من إنشاء وربط حساب مصاريف نقل المبيعات للفاتورة في لوحة التحكم - خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                Me.Close()
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2487")
        End Try
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The context must equal the combined Formatting and PreferredSize flags exactly. Any
        ' other context, or either flag alone, keeps the grid's default error handling.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub


    Public Sub Lod_c4()
        Try

            ' One-shot skip: the flag is cleared so the following call loads normally.
            If dao = "1" Then
                dao = "0"
                Exit Sub
            End If

            ComboBox4.Items.Clear()
            ComboBox18.Items.Clear()

            ' Preferred source: accounts marked with trea21 = '1'. Only when none exist does it
            ' fall back to all accounts whose cchek is 0 or 1.
            strSQL1 = "select * from treetable where trea21 = '1' order by fraction asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 < 0 Then
                strSQL1 = "select * from treetable where cchek = '0' or cchek = '1' order by fraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1

            End If

            ' Runs zero times when both queries return nothing, leaving both combo boxes empty.
            ' Both boxes get the same acom values in the same order.
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox4.Items.Add(data_row1("acom"))
                ComboBox18.Items.Add(data_row1("acom"))
            Next
            ComboBox4.Text = selbox
            ComboBox18.Text = selbox


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2515")
        End Try
    End Sub


    Public Sub Lod_c12()
        Try
            ComboBox12.Items.Clear()
            ComboBox16.Items.Clear()
            ComboBox17.Items.Clear()

            ' Rows for the branch named in ToolStripComboBox2, plus rows carrying the fixed
            ' catch-all branch value.
            strSQL1 = "select * from drarador021 where taa10 = @taa10 or taa10 ='جميع الفروع' order by taa09"

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa10", ToolStripComboBox2.Text & "")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' With no rows the combo boxes stay cleared, and none is given a text.
            If kk1 < 0 Then
                Exit Sub
            End If

            For i As Integer = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)

                ' A blank first item is added only once, ahead of the first row, so index 0 is
                ' always empty and index 1 holds the first record.
                If i = "0" Then

                    ComboBox12.Items.Add("")
                    ComboBox16.Items.Add("")
                    ComboBox17.Items.Add("")

                    ' Values 1 and 3 show column taa03 and 2 shows taa04. Any other value adds
                    ' only the blank item.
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
            ' Selects the first real record. If only the blank item exists, Items(1) raises and
            ' the Catch reports it.
            ComboBox12.Text = ComboBox12.Items(1).ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3002")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Lode_inv = "N"
        ' Calls the exit handler directly with this button's arguments, after marking Lode_inv.
        Process1_Exited(sender, e)
    End Sub
    Public Sub Acc_price()
        Try
            Dim kek As String
            ' A blank account resets the defaults and skips the lookup, so the discount controls
            ' are left as they are.
            If TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = "0"
                Exit Sub
            End If


            kek = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"

            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", kek)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            kk11 = data_set11.Tables(0).Rows.Count - 1

            ' Only an exact single match updates coust_p and coos2. With zero or several matches
            ' they keep their earlier values.
            If kk11 = "0" Then

                data_row11 = data_set11.Tables(0).Rows(kk11)

                coust_p = data_row11("trea1")
                coos2 = data_row11("trea2")

            End If


            ' A nonzero coos2 switches to the discount mode: cli becomes 2, the button caption
            ' follows close_lan, and the discount entry is enabled.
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

    Public Sub Cler_datagrid()

        DataGridView1.Rows.Clear()
        dooo_103 = 2
        ' Adds a fixed 400 blank rows; Lap_datagridveiw1 scans past this to find the last filled
        ' row.
        DataGridView1.Rows.Add(400)
        dooo_103 = 1

        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

        ' Lets pending UI messages run, so the recolored grid can repaint before the store query
        ' blocks.
        Application.DoEvents()

        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Column11.Items.Clear()
        Column18.Items.Clear()
        ' Column11 gets sname and Column18 gets sname1 from the same row. A store therefore sits
        ' at the same index in both columns, in descending sdef order.
        For i = "0" To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2("sname"))
            Column18.Items.Add(data_row2("sname1"))

        Next


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for "0", for empty text and for non-numeric text, so the rate can never be
        ' left at zero or blank. Setting "1" raises this event again, which then passes.
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = "1"
        End If
    End Sub

    Public Sub Lap_datagridveiw1()
        Try
            ' Starts at -1 so an empty grid gives cr11 + 1 = 0, the first row.
            cr11 = -1
            Dim c As Integer, vv1, vv2 As String
            cr12 = "0"

            ' The bound exceeds the grid's rows. Indexing past the last row raises, and the empty
            ' Catch ends the scan with the results so far. Example: only rows 0, 1 and 5 filled
            ' gives cr12 = 3 and cr11 = 5.
            For c = "0" To 1000
                With DataGridView1
                    vv1 = .Rows(c).Cells(0).Value & ""
                    vv2 = .Rows(c).Cells(1).Value & ""
                End With
                If vv1.Trim <> "" Or vv2.Trim <> "" Then
                    cr12 = cr12 + 1
                    cr11 = c
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Lap_datagridveiw2()
        Try
            ' Starts at -1 and rises once per row with a non-empty second cell, so it ends at
            ' count - 1. Three filled rows give dr12 = 2.
            dr12 = -1
            Dim c As Integer, vv2 As String

            ' As in Lap_datagridveiw1, the scan ends when indexing past the last row raises into
            ' the empty Catch.
            For c = "0" To 100000
                With DataGridView2
                    vv2 = .Rows(c).Cells(1).Value
                End With
                If vv2 <> "" Then
                    dr12 = dr12 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try
            ' Any currency other than bas42 takes its rate from the table and stays editable.
            ' bas42 itself gets rate 1 and the box is locked.
            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1

                If kk >= 0 Then

                    ' With several rows for one name, the last row's cnumber is used.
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
            If TextBox2.Text.Trim <> "" Then
                ' Prev is recomputed with the new currency only when an account is entered.
                ' datese22 is whatever TextBox20_Leave last stored.
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            End If

            ' Puts the cursor on the first row after the last filled one: Column1 when bas62 is
            ' "1", otherwise Column2. Failures here, such as a row past the end, are ignored.
            Try
                If bas62 = "1" Then
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                Else
                    Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                End If


            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub


    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

        ' Escape discards the typed account and hides the suggestions. Enter moves into the list
        ' only when it has entries.
        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
        End If
        If e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            ' A non-"0" value skips this one change, since ado is set back to "0" at the end.
            If ado = "0" Then

                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If

                'تنظيف محتوى القائمة
                ListBox2.Items.Clear()

                dd = TextBox2.Text.Trim()

                ' Fewer than three characters after trimming gives no search, only a hidden list.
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


                ' An exact single match needs no list. TextBox15 takes trea8 only when it is still
                ' empty, so a typed value is kept.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False

                    If TextBox15.Text.Trim = "" Then
                        TextBox15.Text = data_row2("trea8")
                    End If

                    Exit Sub
                End If


                ' Partial search. When bas790 is "2" and uc49 is set, matches are also limited to
                ' accounts with trea26 = uc49.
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
                ' Added to every query. The statements without @trea26 do not reference it.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@trea26", uc49 & "")
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    ' Records that no account matched the typed text.
                    acount_exist = "1"
                    Exit Sub
                End If

                ' One partial match and several partial matches both list the acom values and show
                ' the list above other controls.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                ElseIf kk2 > 0 Then
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))

                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                End If
            End If
            ado = "0"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try
    End Sub

    Private Sub TextBox20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox20.Leave
        Try
            ' An empty field only resets Label29, and leaves the account fields as they were.
            If TextBox20.Text = "" Then
                Label29.Text = "0"
                Exit Sub
            End If

            name1 = TextBox20.Text.Trim

            'تنظيف محتوى القائمة
            ListBox2.Items.Clear()

            ' Matches trea13 exactly, among accounts with cchek = '1'.
            strSQL1 = "select * from treetable where trea13 = @trea13 and cchek = '1' order by aname asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@trea13", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)


            kk2 = data_set2.Tables(0).Rows.Count - 1


            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting TextBox2 raises TextBox2_TextChanged. That handler looks up the same
                ' account by acom and may fill TextBox15.
                TextBox2.Text = data_row2("acom")
                TextBox20.Text = data_row2("trea11")
                ' trea3 sets the payment choice: 0 leaves ComboBox1 free, 1 fixes Cash and 2 fixes
                ' Credit, both locked.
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

                ' The date is stored as yyyy/MM/dd and kept in datese22, which the currency
                ' handler later passes to Prev.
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

                If kk2 < 0 Then
                    ListBox2.Visible = False

                    ' No partial match: the user either clears the field, or keeps the typed name
                    ' in new_name10 and opens Form102 as a modal dialog.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                        TextBox20.Text = ""
                        TextBox20.Focus()
                        Exit Sub
                    End If


                    new_name10 = TextBox20.Text.Trim
                    TextBox20.Text = ""
                    Form102.ShowDialog()

                    Exit Sub
                ElseIf kk2 >= 0 Then
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("trea13"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4203")
        End Try
    End Sub


    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Same keys as TextBox2: Escape clears and hides the shared ListBox2, and Enter moves into
        ' it only when it has entries.
        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False
            TextBox20.Text = ""
            TextBox20.Select()
            TextBox20.Focus()
        End If
        If e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox20.Select()
                TextBox20.Focus()
            End If
        End If
    End Sub
End Class
