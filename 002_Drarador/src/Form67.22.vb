' Deletes a stored invoice and the account, stock and journal records posted under its number,
' after demo, permission and confirmation checks. It also handles a few smaller form actions.
' Label36_Click reads the invoice's bill2 rows and derives table names from them. It then makes
' many delet_record90 calls, each a four-condition DELETE on its own new connection. The two share
' the stop_on_error67 field, which is set while the deletion runs so that delet_record90 rethrows
' instead of showing the error, sending any failure to the deletion's one Catch.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes invoice now_number_bill67 of branch lod_branch_ar in a fixed order: header accounts,
    ''' item stock rows, remaining accounts, journal rows and finally the invoice rows themselves.
    ''' </summary>
    Private Sub Label36_Click(sender As System.Object, e As System.EventArgs) Handles Label36.Click
        Try
            ' In demo mode c_dem checks bill2; when it leaves tajw as "d", the demo panel
            ' GroupBox23 is shown and the delete and Label34 controls and their menu items are
            ' disabled, so nothing is deleted.
            If demo1 = 1 Then
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    Label36.Enabled = False
                    Label34.Enabled = False
                    ToolStripMenuItem3.Enabled = False
                    ToolStripMenuItem2.Enabled = False
                    Exit Sub
                End If
            End If
            ' Deleting needs uc4 to be 1; otherwise a message in the language chosen by close_lan
            ' ("1" and "3" Arabic, "2" English) is shown and the handler ends.
            If uc4 <> 1 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Sorry, you do not have permission to delete this invoice", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    Exit Sub
                End If
            End If
            If close_lan = "1" Or close_lan = "3" Then
                ' Only OK continues; Cancel or closing the dialog leaves every record untouched.
                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If MessageBox.Show("Delete this invoice?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
            Cursor = Cursors.WaitCursor
            ' From here on delet_record90 rethrows its errors, so the first failed delete jumps to
            ' the Catch; the Finally resets the flag on every path, including the early exit when
            ' no rows match.
            stop_on_error67 = True


            ' Only this branch's rows with bill31 '1' are read. The number goes through Modify_num
            ' here and in the final bill2 deletes, while the other tables are matched on
            ' now_number_bill67 as it stands.
            strSQL89 = "select * from bill2 where bnumber = @bnumber and bill40=@bill40 and bill31='1'  "
            data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill67), ""))
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bill40", If(lod_branch_ar, ""))
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)
            ' kk89 is the last row index, so it is -1 when the invoice has no rows, and nothing
            ' is deleted then.
            kk89 = data_set89.Tables(0).Rows.Count - 1
            If kk89 < 0 Then Exit Sub

            Dim mop16, mop23, mop24, my_m_discount, my_m_center, my_opp_aco, my_kind, my_acc_m, mm1 As String
            If kk89 >= 0 Then
                ' The account fields (bill16, the six extra accounts, m_center, bill97, opp_aco,
                ' m_discount) are read from the last row alone; the other rows are used only in
                ' the item loop below.
                data_row89 = data_set89.Tables(0).Rows(kk89)
                ' Only when bill16 is i18 are the six extra account fields used; each non-empty
                ' one has its rows removed and an empty one is skipped.
                If data_row89.Item("bill16") = "i18" Then

                    If data_row89.Item("bill23") <> "" Then
                        ' Each account name goes through Modify_table three times in a row before
                        ' being used as a table name; every account field below gets the same
                        ' triple call.
                        mop23 = Modify_table(data_row89.Item("bill23"))
                        mop23 = Modify_table(mop23)
                        mop23 = Modify_table(mop23)
                        ' In the account tables acunt7 holds the type, acunt15 must be "1" and
                        ' acunt11 is the branch. All three types i1, i2 and i18 are tried for each
                        ' account; a type with no matching rows deletes nothing and raises no
                        ' error.
                        delet_record90(mop23, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop23, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop23, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                    If data_row89.Item("bill79") <> "" Then
                        mop16 = Modify_table(data_row89.Item("bill79"))
                        mop16 = Modify_table(mop16)
                        mop16 = Modify_table(mop16)
                        delet_record90(mop16, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop16, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop16, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                    If data_row89.Item("bill88") <> "" Then
                        mop24 = Modify_table(data_row89.Item("bill88"))
                        mop24 = Modify_table(mop24)
                        mop24 = Modify_table(mop24)
                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                    ' mop24 is reused for bill88, bill24, bill86 and bill89, and each block sets
                    ' it fresh before its deletes.
                    If data_row89.Item("bill24") <> "" Then
                        mop24 = Modify_table(data_row89.Item("bill24"))
                        mop24 = Modify_table(mop24)
                        mop24 = Modify_table(mop24)
                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                    If data_row89.Item("bill86") <> "" Then
                        mop24 = Modify_table(data_row89.Item("bill86"))
                        mop24 = Modify_table(mop24)
                        mop24 = Modify_table(mop24)
                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                    If data_row89.Item("bill89") <> "" Then
                        mop24 = Modify_table(data_row89.Item("bill89"))
                        mop24 = Modify_table(mop24)
                        mop24 = Modify_table(mop24)
                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                        delet_record90(mop24, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    End If
                End If

                my_m_center = Modify_table(data_row89.Item("m_center"))
                my_m_center = Modify_table(my_m_center)
                my_m_center = Modify_table(my_m_center)

                ' Acc_VAT is not declared in this method, so its value outlives the handler; it is
                ' checked for empty before its deletes after the loop.
                Acc_VAT = Modify_table(data_row89.Item("bill97"))
                Acc_VAT = Modify_table(Acc_VAT)
                Acc_VAT = Modify_table(Acc_VAT)

                my_opp_aco = Modify_table(data_row89.Item("opp_aco"))
                my_opp_aco = Modify_table(my_opp_aco)
                my_opp_aco = Modify_table(my_opp_aco)

                my_m_discount = Modify_table(data_row89.Item("m_discount"))
                my_m_discount = Modify_table(my_m_discount)
                my_m_discount = Modify_table(my_m_discount)
            End If

            ' Each row is one item line. Since t2 ends at kk89, data_row89 is the last row again
            ' after the loop, and its bill40 is the branch used by every delete after it.
            For t2 = 0 To kk89
                data_row89 = data_set89.Tables(0).Rows(t2)

                ' Get_t with 3 turns the material code into the stock table whose rows are matched
                ' on mat11 (type), fdiscount and mat19 (branch).
                my_acc_m = Get_t(data_row89.Item("material"), 3)
                mm1 = data_row89.Item("sum6")
                my_kind = data_row89.Item("kind")

                ' sum6 decides which stock records go: 1 removes the item's rows for fdiscount
                ' "2", "0" and "1"; 4 also removes the rows of each linked item found in drarador009;
                ' 5 removes the item's fdiscount "2" rows plus the account named by kind. Any
                ' other value removes nothing for that row. sum6 is compared as a number, so a
                ' non-numeric value throws and ends in the Catch below.
                If mm1 = 1 Then
                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "0", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "0", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "0", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "1", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "1", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "1", "mat19", data_row89.Item("bill40"))

                ElseIf mm1 = 4 Then
                    ' For sum6 4 the item's links are read from drarador009 by material code. Each
                    ' taa05 goes through Get_t with 2 to name a table whose fdiscount "2" rows are
                    ' cleared, then the item's own table is cleared the same way. Example: two
                    ' links give six deletes plus three for the item; with no links kk3 is -1 and
                    ' only the item's three run.
                    query3 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89.Item("material").ToString())
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    Dim k6 As String
                    For k = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k)
                        k6 = data_row3.Item("taa05")
                        k6 = Get_t(k6, 2)

                        delet_record90(k6, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                        delet_record90(k6, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                        delet_record90(k6, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    Next k
                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                ElseIf mm1 = 5 Then
                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i2", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i1", "fdiscount", "2", "mat19", data_row89.Item("bill40"))
                    delet_record90(my_acc_m, "bnumber", now_number_bill67, "mat11", "i18", "fdiscount", "2", "mat19", data_row89.Item("bill40"))

                    ' For sum6 5 the kind field also becomes an account table through the triple
                    ' Modify_table, and its acunt rows are cleared like the header accounts.
                    my_kind = Modify_table(data_row89.Item("kind"))
                    my_kind = Modify_table(my_kind)
                    my_kind = Modify_table(my_kind)

                    delet_record90(my_kind, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    delet_record90(my_kind, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                    delet_record90(my_kind, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

                End If
            Next t2


            delet_record90(my_m_center, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_m_center, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_m_center, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))


            ' The bill97 account is cleared only when it is not empty.
            If Acc_VAT <> "" Then
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))
                delet_record90(Acc_VAT, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))
            End If


            ' The journal call puts its pairs in a different order: the type goes in daily7 and
            ' the invoice number in daily8, with daily13 "1" and daily10 the branch.
            delet_record90("daily", "daily7", "i1", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89.Item("bill40"))

            delet_record90("daily", "daily7", "i2", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89.Item("bill40"))

            delet_record90("daily", "daily7", "i18", "daily8", now_number_bill67, "daily13", "1", "daily10", data_row89.Item("bill40"))

            delet_record90(my_m_discount, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_m_discount, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_m_discount, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_opp_aco, "bnumber", now_number_bill67, "acunt7", "i1", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_opp_aco, "bnumber", now_number_bill67, "acunt7", "i2", "acunt15", "1", "acunt11", data_row89.Item("bill40"))

            delet_record90(my_opp_aco, "bnumber", now_number_bill67, "acunt7", "i18", "acunt15", "1", "acunt11", data_row89.Item("bill40"))


            ' The invoice's own bill2 rows go last. So when an earlier delete fails and
            ' stop_on_error67 sends it to the Catch, the invoice rows stay and the invoice can
            ' still be found and deleted again.
            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i1", "bill31", "1", "bill40", data_row89.Item("bill40"))

            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i2", "bill31", "1", "bill40", data_row89.Item("bill40"))

            delet_record90("bill2", "bnumber", Modify_num(now_number_bill67), "bill16", "i18", "bill31", "1", "bill40", data_row89.Item("bill40"))
            ' Cleared before the success message and Label61_Click, so any delet_record90 call
            ' from there on shows its error instead of throwing.
            stop_on_error67 = False


            If close_lan = "1" Or close_lan = "3" Then
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ElseIf close_lan = "2" Then
                MsgBox("The deletion was successful", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
            End If
            ' After a successful deletion Label61_Click runs with the same sender and event
            ' arguments.
            Label61_Click(sender, e)
        Catch ex As Exception
            ' Errors from the select, from a failed delete, from a bad sum6 value or from a
            ' missing field end the whole deletion here; deletes already done stay done.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            ' Reset on every exit, including the early Exit Sub when no rows match, so
            ' delet_record90 called from other code shows errors rather than throwing them.
            stop_on_error67 = False
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' True only while Label36_Click is deleting; delet_record90 reads it to choose between
    ''' rethrowing an error and showing it.
    ''' </summary>
    Private stop_on_error67 As Boolean

    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2 and column t3 equals t4. Table and
    ''' column names go into the text as given and only the values are parameters. Errors are always
    ''' shown and never rethrown, whatever stop_on_error67 holds.
    ''' </summary>
    Sub delet_record89(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        ' oCmd only holds a new connection for this call; the DELETE runs through mySqlCommend,
        ' and the Finally closes the connection whether Open or the execute fails.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim query1 As String = "delete from " & table_name & " where " & t1 & " = @v2 and " & t3 & " = @v4 "
        Dim mySqlCommend As New SqlCommand(query1, oCmd.Connection)
        mySqlCommend.Parameters.AddWithValue("@v2", If(t2, ""))
        mySqlCommend.Parameters.AddWithValue("@v4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            mySqlCommend.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2563")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Four-condition form of delet_record89: columns t1, t3, t5 and t7 must equal t2, t4, t6 and
    ''' t8. Example: delet_record90("daily", "daily7", "i1", "daily8", n, "daily13", "1", "daily10",
    ''' b) deletes from daily the rows with daily7 'i1', daily8 n, daily13 '1' and daily10 b.
    ''' </summary>
    Sub delet_record90(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim query1 As String = "delete from " & table_name & " where " & t1 & " = @v2 and " & t3 & " = @v4 and " & t5 & " = @v6 and " & t7 & " = @v8 "
        Dim mySqlCommend As New SqlCommand(query1, oCmd.Connection)
        ' A Nothing value is sent as an empty string, so that condition then matches only rows
        ' whose column is empty.
        mySqlCommend.Parameters.AddWithValue("@v2", If(t2, ""))
        mySqlCommend.Parameters.AddWithValue("@v4", If(t4, ""))
        mySqlCommend.Parameters.AddWithValue("@v6", If(t6, ""))
        mySqlCommend.Parameters.AddWithValue("@v8", If(t8, ""))
        ' Errors are caught here and shown, so a failed delete does not stop the caller; the
        ' deletes that follow it still run, each on its own new connection. While the invoice
        ' deletion runs, the error is passed on to it instead.
        Try
            oCmd.Connection.Open()
            mySqlCommend.ExecuteNonQuery()
        Catch ex As Exception
            If stop_on_error67 Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4853")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the grid's current line and does nothing when no row is current. tut() runs after
    ''' the removal, then TextBox1 gets focus and is cleared for the next entry.
    ''' </summary>
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        uu = DataGridView1.CurrentRow.Index
        ' uu is not declared in this method, so it keeps the removed row's index after the handler
        ' ends.
        DataGridView1.Rows.RemoveAt(uu)
        tut()
        TextBox1.Select()
        TextBox1.Focus()
        TextBox1.Text = ""
    End Sub

    Private Sub TabItem1_Click(sender As System.Object, e As System.EventArgs) Handles TabItem1.Click
        ' Each click on the tab sets PanelEx2 to 535 by 145 pixels.
        PanelEx2.Size = New Size(535, 145)
    End Sub

    ''' <summary>
    ''' Runs the same code as clicking Label34.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Label34_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Does the same as clicking Label36, which the code enables and disables with it.
        Label36_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Runs the same code as clicking Label37.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Label37_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Looks up the chosen value in drarador026. If there is a match, taa02 from the last matching row
    ''' is copied into ToolStripComboBox2; if there is none, ToolStripComboBox2 keeps its text.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa01=@taa01 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            ' An empty or Nothing combo text is looked up as an empty string.
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", If(ToolStripComboBox1.Text, ""))
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox2.Text = data_row13.Item("taa02")
            End If
        Catch ex As Exception
            ' On an error the message is shown and ToolStripComboBox2 keeps its text when the
            ' failure comes before the copy.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4161")
        End Try
    End Sub

End Class
