' Deletes a sales invoice and every ledger entry that was posted for it, then clears the form for
' a new invoice. The toolbar handler first checks the demo and permission flags. It then loads the
' invoice rows from bill2 and removes matching rows from each account table named on the invoice,
' from each item's table and from the daily journal. It finishes by deleting the invoice rows
' themselves. Every delete goes through Delet_record90, which opens its own connection and sets
' the shared del_fail flag on error, so the handler can hold back its success message.
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ' Set by Delet_record90 when a delete fails, so the delete of the invoice does not report success.
    Dim del_fail As Boolean

    ''' <summary>
    ''' Deletes run in a fixed order: optional accounts, per-item ledgers, tax and side accounts,
    ''' the journal, the customer and shop accounts, and only then the bill2 rows. The row held in
    ''' data_row89 stays in memory, so fields are still read from it after its rows are gone.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim q89, tb_06, tb_middl As String
        Dim tb_01, tb_02, tb_03, tb_04, tb_05, tb_10, tb_tran, tbba_06, ty_inv, asl_kind As String

        Try
            ' In demo mode, c_dem is called for bill2. If tajw is then "d", GroupBox23 is shown,
            ' the delete and related menu items are disabled, and nothing is deleted.
            If demo1 = "1" Then
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True : GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False : ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If

            ' Only when uselld is "1" may the user delete; any other value shows the no-permission
            ' message and leaves without touching the database.
            If uselld = "1" Then
                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' The user log entry is written after confirmation but before the invoice is
                ' looked up, so an entry is recorded even when no matching rows are found below.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
                Me.Cursor = Cursors.WaitCursor
                ' Reset on every run so that a failure from an earlier delete attempt does not
                ' suppress this run's success message.
                del_fail = False
                ' Only rows whose bill31 is empty are loaded; the number passed in is Modify_num
                ' of the current bill, or an empty string when Modify_num gives Nothing.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber "
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                ' kk89 is the index of the last row, so three rows give kk89 = 2, and no rows give
                ' -1, which ends the handler.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    ' Exit Sub inside the Try still runs the Finally block, so the cursor and
                    ' progress bar are reset, but the form is not cleared and no message appears.
                    Exit Sub
                End If
                ' Header fields such as the branch and the account columns are taken from the last
                ' loaded row, since the code treats them as the same on every row of the invoice.
                data_row89 = data_set89.Tables(0).Rows(kk89)
                tb_middl = data_row89("bill40")
                ' Only invoices whose bill16 is "i18" carry these six extra account columns; each
                ' non-empty one is cleared for kinds i1, i2 and i18.
                If data_row89("bill16") = "i18" Then
                    If data_row89("bill23") <> "" Then
                        tb_06 = Modify_table(data_row89("bill23")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                    If data_row89("bill79") <> "" Then
                        tb_05 = Modify_table(data_row89("bill79")) : tb_05 = Modify_table(tb_05) : tb_05 = Modify_table(tb_05)
                        Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                    If data_row89("bill88") <> "" Then
                        tb_06 = Modify_table(data_row89("bill88")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If

                    If data_row89("bill24") <> "" Then
                        tb_06 = Modify_table(data_row89("bill24")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                    If data_row89("bill86") <> "" Then
                        tb_06 = Modify_table(data_row89("bill86")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                    If data_row89("bill89") <> "" Then
                        tb_06 = Modify_table(data_row89("bill89")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                End If
                ' Each account name goes through Modify_table three times before use as a table
                ' name. tb_06 is reassigned here, so from this point on it holds the m_center
                ' value rather than any of the i18 columns above.
                tb_06 = Modify_table(data_row89("m_center")) : tb_06 = Modify_table(tb_06) : tb_06 = Modify_table(tb_06)
                tb_03 = Modify_table(data_row89("bill8")) : tb_03 = Modify_table(tb_03) : tb_03 = Modify_table(tb_03) 'حساب العملاء
                tb_04 = Modify_table(data_row89("acount")) : tb_04 = Modify_table(tb_04) : tb_04 = Modify_table(tb_04) 'حساب  الاصناف
                tb_05 = Modify_table(data_row89("opp_aco")) : tb_05 = Modify_table(tb_05) : tb_05 = Modify_table(tb_05) 'حساب  الاسترجاع
                tb_10 = Modify_table(data_row89("m_discount")) : tb_10 = Modify_table(tb_10) : tb_10 = Modify_table(tb_10) 'حساب  خصم المكتسب
                tb_tran = Modify_table(data_row89("m_tran")) : tb_tran = Modify_table(tb_tran) : tb_tran = Modify_table(tb_tran) 'حساب  نقل تكلفة
                tbba_06 = Modify_table(data_row89("amo4")) : tbba_06 = Modify_table(tbba_06) : tbba_06 = Modify_table(tbba_06) 'حساب اقل من التكلفة

                tb_02 = Modify_table(data_row89("bill9")) : tb_02 = Modify_table(tb_02) : tb_02 = Modify_table(tb_02) 'حساب المحلات
                ACC_VAT = Modify_table(data_row89("bill97")) : ACC_VAT = Modify_table(ACC_VAT) : ACC_VAT = Modify_table(ACC_VAT) 'حساب الضريبة
                ' The tax table comes from the on-screen ComboBox22, not from the loaded row, so
                ' its entries are only cleared when the box has text.
                If ComboBox22.Text <> "" Then
                    Tax_dec1 = Modify_table(ComboBox22.Text) : Tax_dec1 = Modify_table(Tax_dec1) : Tax_dec1 = Modify_table(Tax_dec1)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If
                ' One pass per loaded row; data_row89 is reassigned each time, and after the last
                ' pass it again holds row kk89.
                For ty = "0" To kk89
                    data_row89 = data_set89.Tables(0).Rows(ty)
                    ' Item tables are derived with Get_t(..., 3), while the component tables below
                    ' use Get_t(..., 2).
                    tb_01 = Get_t(data_row89("material"), 3)
                    ty_inv = data_row89("sum6")
                    asl_kind = data_row89("kind")

                    ' Sppr receives the current and last row indexes, and the progress bar then
                    ' shows the ppr value.
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr

                    ' sum6 selects the cleanup. For 1 or 6, only the item ledger is cleared.
                    ' For 4, each component listed in drarador009 is cleared first, then the item
                    ' itself. For 5, the item ledger and the account named in kind are
                    ' cleared. Any other value skips the ledger deletes but still clears
                    ' libraa19 and refreshes stock.
                    If ty_inv = "1" Or ty_inv = 6 Then
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", tb_middl)
                    ElseIf ty_inv = 4 Then
                        ' Components are looked up by the raw material value, not the derived
                        ' table name, and each component's table comes from taa05.
                        query3 = "select * from drarador009 where taa01 = @taa01"
                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material").ToString())
                        data_set3 = New System.Data.DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' When the item has no components, kk3 is -1 and the loop body does not
                        ' run.
                        For u3 As Integer = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(u3)
                            q89 = data_row3("taa05") : q89 = Get_t(q89, 2)
                            Delet_record90(q89, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", tb_middl)
                            Delet_record90(q89, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", tb_middl)
                            Delet_record90(q89, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", tb_middl)
                        Next
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", tb_middl)
                    ElseIf ty_inv = 5 Then
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", tb_middl)
                        Delet_record90(tb_01, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", tb_middl)

                        asl_kind = Modify_table(data_row89("kind")) : asl_kind = Modify_table(asl_kind) : asl_kind = Modify_table(asl_kind)
                        Delet_record90(asl_kind, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(asl_kind, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                        Delet_record90(asl_kind, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                    End If
                    ' Runs for every row, whatever sum6 holds, removing that row's sales entries
                    ' for its own bill number and branch.
                    Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
                    ' The item's stock is refreshed with mode "2" only after its ledger rows have
                    ' been removed.
                    up_date_mat(data_row89("material"), "2")
                Next ty
                ' Clears the m_center account; it is skipped when that column was empty.
                If tb_06 <> "" Then
                    Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If
                ' VAT entries are cleared only when the bas653 setting is "1" and the row names a
                ' VAT account.
                If ACC_VAT <> "" And bas653 = "1" Then
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If

                ' The daily journal uses a different layout: daily7 holds the kind and daily8
                ' the number. The last filter is daily10, the branch (bill40) the save wrote.
                Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", tb_middl)
                Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", tb_middl)
                Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", tb_middl)
                Delet_record90(tb_10, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_10, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_10, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_tran, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_tran, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_tran, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tbba_06, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tbba_06, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tbba_06, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)

                Delet_record90(tb_03, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_03, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                Delet_record90(tb_03, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                If tb_02 <> "" Then
                    Delet_record90(tb_02, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_02, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_02, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If

                ' The item account is cleared only while TextBox2 on the form has text, so the
                ' screen state decides this step.
                If TextBox2.Text <> "" Then
                    Delet_record90(tb_04, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_04, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tb_04, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If
                ' The invoice rows are removed last, for bill16 values "", i1, i2 and i18,
                ' matching the bill31 = '' filter used when they were loaded.
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", tb_middl)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", tb_middl)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", tb_middl)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", tb_middl)

                ' bill144 and bill145 are read from the row still held in memory, so these deletes
                ' work even though the bill2 rows are already gone.
                If data_row89("bill144") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill144")) : tbba_05 = Modify_table(tbba_05) : tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If
                If data_row89("bill145") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill145")) : tbba_05 = Modify_table(tbba_05) : tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", tb_middl)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", tb_middl)
                End If
            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' The form is reset to a blank invoice whether or not individual deletes failed.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            ToolStripButton2.Enabled = False

            ' The date becomes now, and the two combo boxes return to the defaults held in bas42
            ' and bas377.
            DateTimePicker1.Value = Now : ComboBox3.Text = bas42 : ComboBox11.Text = bas377 : TextBox1.Text = "1" : TextBox2.Text = ""
            TextBox28.Text = "" : Label29.Text = "0" : Label25.Text = "0" : TextBox7.Text = "" : TextBox43.Text = "" : TextBox44.Text = "" : Label111.Text = ""
            TextBox3.Text = "" : TextBox15.Text = "" : ComboBox19.Text = "" : ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = "" : Label22.Text = "0" : Label2.Text = "0" : Label26.Text = "0" : TextBox17.Text = "0" : TextBox8.Text = "0" : TextBox18.Text = "0"
            DomainUpDown1.Text = "1"

            Cler_datagrid()

            ' The success message appears only when no Delet_record90 call set del_fail during
            ' this run.
            If Not del_fail Then
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            ' Errors inside Delet_record90 are shown there and do not reach this handler; they
            ' set del_fail, so the success message is left out. Errors caught here stop the
            ' sequence with the earlier deletes already committed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Me.Cursor = Cursors.Default : ProgressBar1.Value = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows matching two column and value pairs on a fresh connection. Errors are shown in
    ''' a message box but do not set del_fail, so callers cannot tell whether the delete failed.
    ''' </summary>
    Sub Delet_record89(table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String) 'حذف من SQL
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Only the table name is bracket-quoted; the column names t1 and t3 go into the SQL as
        ' given, while the values are parameters, and Nothing becomes an empty string.
        Dim query2 As String = "delete from " & Quote_table_name(table_name) & " where " & t1 & " = @p1 and " & t3 & " = @p2 "
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand(query2, oCmd.Connection)
        cmd2.Parameters.AddWithValue("@p1", If(t2, ""))
        cmd2.Parameters.AddWithValue("@p2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd2.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2563")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows where four columns equal four values: t1 = t2, t3 = t4, t5 = t6 and t7 = t8.
    ''' For example, ("bill2", "bnumber", n, "bill16", "i1", "bill31", "", "bill40", b) removes the
    ''' i1 rows of invoice n with an empty bill31 in branch b.
    ''' </summary>
    Sub Delet_record90(table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String) 'حذف من SQL
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' As in Delet_record89, the column names are placed into the SQL text as given, and only
        ' the four values are passed as parameters.
        Dim query2 As String = "delete from " & Quote_table_name(table_name) & " where " & t1 & " = @p1 and " & t3 & " = @p2 and " & t5 & " = @p3 and " & t7 & " = @p4"
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand(query2, oCmd.Connection)
        cmd2.Parameters.AddWithValue("@p1", If(t2, ""))
        cmd2.Parameters.AddWithValue("@p2", If(t4, ""))
        cmd2.Parameters.AddWithValue("@p3", If(t6, ""))
        cmd2.Parameters.AddWithValue("@p4", If(t8, ""))
        ' Each call opens and closes its own connection, so every delete takes effect on its own.
        ' An error is shown here and recorded in del_fail instead of being passed to the caller,
        ' which lets the caller go on with its remaining deletes.
        Try
            oCmd.Connection.Open()
            cmd2.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4493")
            del_fail = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so "bill2"
    ''' becomes "[bill2]" and "x]y" becomes "[x]]y]"; Nothing is treated as an empty name.
    ''' </summary>
    Private Function Quote_table_name(table_name As String) As String
        Return "[" & If(table_name, "").Replace("]", "]]") & "]"
    End Function

End Class
