' Deletes a sales invoice, removes the rows posted for it in account, material, daily and bill2
' tables, and then resets the form to an empty invoice. ToolStripButton3_Click checks the demo and
' permission flags, asks for confirmation and writes an audit entry. It then loads the invoice
' rows from bill2 and makes a long series of Delet_record90 calls. Most of these calls match on
' the invoice number, a kind of i1, i2 or i18, an empty marker column and the branch value read
' from bill40. Delet_record90 and Delet_record89 build parameterized DELETE statements, with table
' and column names passed through QuoteName. The form-level del_fail flag is cleared before the
' deletes and set by any Delet_record90 that fails, so the closing success message appears only
' when every one of those calls succeeded.
Imports System.Data.SqlClient


Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ' Set by Delet_record90 when a delete fails, so the delete of the invoice does not report success.
    Dim del_fail As Boolean

    ''' <summary>
    ''' Every step runs inside one Try, and the Finally block resets the cursor and progress bar on
    ''' every path. This includes each early Exit Sub, because Finally runs on those too. An
    ''' exception raised here rather than inside Delet_record90 skips all remaining deletes, the
    ''' form reset and the success message.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        Dim bnumber, bnumber20, bnumber34, bnumber35, bnumber39, bnumber41, bnumber43, bnumber44, bnumber51, amo4 As String
        Try

            ' When Module1.demo1 is "1", c_dem("bill2") runs first. If tajw then equals "d",
            ' GroupBox23 is shown, the save/delete buttons and two menu items are disabled, and
            ' nothing is deleted.
            If Module1.demo1 = "1" Then
                c_dem("bill2")

                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False

                    Exit Sub
                End If
            End If

            ' uselld = "1" is the only way into the delete path. Any other value reaches the Else
            ' branch, which shows a message and exits without touching the database.
            If uselld = "1" Then

                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information _
    , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' The audit entry is written after the user confirms but before the invoice rows
                ' are loaded. It is therefore recorded even when the select below finds no rows
                ' and the method exits.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill _
                   , Drarador_PC_Name, Drarador_IP_Address, Module12.tarkhname, "", "", "", "", "", "", "", "", "", "")

                Me.Cursor = Cursors.WaitCursor
                ' del_fail is a form field that keeps its value between clicks, so it must be
                ' cleared here. Otherwise a failure from an earlier delete would suppress the
                ' success message for this one.
                del_fail = False
                ' Only rows whose bill31 is empty are loaded. The same Modify_num(now_number_bill)
                ' key is used again when the bill2 rows themselves are deleted at the end.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber "
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))

                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                ' kk89 is the last row index. With no matching rows it is -1 and nothing is
                ' deleted.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                Dim daily_13, bnumber42, bnumber22, mats8 As String
                If kk89 < 0 Then
                    Exit Sub
                End If
                ' The header-like values below are read from the last loaded row. For example,
                ' with three rows kk89 is 2, so bill40 and the account fields come from Rows(2).
                data_row89 = data_set89.Tables(0).Rows(kk89)
                bnumber34 = data_row89("bill40")

                ' Only invoices whose bill16 is "i18" carry the six extra account fields checked
                ' here: bill23, bill79, bill88, bill24, bill86 and bill89. Each non-empty field is
                ' passed through Modify_table three times and then used as the table name. Its i1,
                ' i2 and i18 rows for this invoice and branch are then deleted.
                If data_row89("bill16") = "i18" Then
                    If data_row89("bill23") <> "" Then

                        bnumber = Modify_table(data_row89("bill23"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        ' With this argument layout the statement becomes: delete from [the
                        ' account value] where [bnumber] = now_number_bill and [acunt7] = 'i1' and
                        ' [acunt15] = '' and [acunt11] = bnumber34. Every account-level call in
                        ' this method follows the same pattern.
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If
                    If data_row89("bill79") <> "" Then

                        bnumber = Modify_table(data_row89("bill79"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If
                    If data_row89("bill88") <> "" Then

                        bnumber = Modify_table(data_row89("bill88"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If
                    If data_row89("bill24") <> "" Then

                        bnumber = Modify_table(data_row89("bill24"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If
                    If data_row89("bill86") <> "" Then

                        bnumber = Modify_table(data_row89("bill86"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If
                    If data_row89("bill89") <> "" Then

                        bnumber = Modify_table(data_row89("bill89"))
                        bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If

                End If

                ' Each account field goes through Modify_table three times, as the i18 fields
                ' above do, before it is used as a table name. ACC_VAT and ACC_VAT11 have no local
                ' declaration, so these assignments change variables that live outside this
                ' method.
                bnumber35 = Modify_table(data_row89("m_center")) : bnumber35 = Modify_table(bnumber35) : bnumber35 = Modify_table(bnumber35)
                bnumber = Modify_table(data_row89("bill8")) : bnumber = Modify_table(bnumber) : bnumber = Modify_table(bnumber)
                bnumber39 = Modify_table(data_row89("acount")) : bnumber39 = Modify_table(bnumber39) : bnumber39 = Modify_table(bnumber39)
                bnumber43 = Modify_table(data_row89("opp_aco")) : bnumber43 = Modify_table(bnumber43) : bnumber43 = Modify_table(bnumber43)
                bnumber41 = Modify_table(data_row89("m_discount")) : bnumber41 = Modify_table(bnumber41) : bnumber41 = Modify_table(bnumber41)
                bnumber51 = Modify_table(data_row89("m_tran")) : bnumber51 = Modify_table(bnumber51) : bnumber51 = Modify_table(bnumber51)
                amo4 = Modify_table(data_row89("amo4")) : amo4 = Modify_table(amo4) : amo4 = Modify_table(amo4)
                bnumber20 = Modify_table(data_row89("bill9")) : bnumber20 = Modify_table(bnumber20) : bnumber20 = Modify_table(bnumber20)
                ACC_VAT = Modify_table(data_row89("bill97")) : ACC_VAT = Modify_table(ACC_VAT) : ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT11 = Modify_table(data_row89("bill151")) : ACC_VAT11 = Modify_table(ACC_VAT11) : ACC_VAT11 = Modify_table(ACC_VAT11)
                ' The goods-delivery account of a delivery order: bill43, else bas249, as the edit clears it.
                bnumber44 = data_row89("bill43")
                ' The fallback is applied before the Modify_table passes, so an empty bill43 is
                ' replaced by bas249 and bas249 is then processed like any other account value.
                If bnumber44 = "" Then bnumber44 = bas249
                bnumber44 = Modify_table(bnumber44) : bnumber44 = Modify_table(bnumber44) : bnumber44 = Modify_table(bnumber44)
                ' The loop reuses data_row89. When it ends, data_row89 again points at the last
                ' row, Rows(kk89), so the bill144 and bill145 checks after the loop read that same
                ' row.
                For ty = 0 To kk89

                    data_row89 = data_set89.Tables(0).Rows(ty)
                    ' daily_13 is Get_t applied to the row's material with 3, and it serves as the
                    ' table name for the material deletes. sum6 selects which group of deletes
                    ' applies to this row.
                    daily_13 = Get_t(data_row89("material"), 3) : bnumber42 = data_row89("sum6")


                    bnumber22 = data_row89("kind")
                    ' The progress bar takes ppr, which is read right after Sppr is given the
                    ' current index and the last index.
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr
                    ' Rows whose sum6 is 1 or 6 have only their material rows cleared. Rows with 4
                    ' also clear component rows, and rows with 5 also clear an account named by
                    ' kind. Any other value skips straight to the libraa19 delete and Up_date_mat.
                    If bnumber42 = "1" Or bnumber42 = 6 Then
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", bnumber34)

                    ElseIf bnumber42 = 4 Then

                        ' Kind 4 items are looked up in drarador009, and each component's taa05
                        ' code has its rows cleared before the item's own rows.
                        query3 = "select * from drarador009 where taa01 = @taa01"

                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material").ToString())

                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' If drarador009 has no rows for this material, kk3 is -1 and the loop
                        ' body never runs. The material's own rows below are still deleted.
                        For j As Integer = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(j)
                            mats8 = data_row3("taa05")
                            ' Component codes go through Get_t with 2, whereas the item itself
                            ' uses 3 above.
                            mats8 = Get_t(mats8, 2)
                            Delet_record90(mats8, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", bnumber34)
                            Delet_record90(mats8, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", bnumber34)
                            Delet_record90(mats8, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", bnumber34)

                        Next
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", bnumber34)

                    ElseIf bnumber42 = 5 Then

                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", bnumber34)
                        Delet_record90(daily_13, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", bnumber34)

                        ' For kind 5, the row's kind value is passed through Modify_table three
                        ' times and used as an account table name. Its i2, i1 and i18 rows for
                        ' this invoice are cleared after the material rows.
                        bnumber22 = Modify_table(data_row89("kind")) : bnumber22 = Modify_table(bnumber22) : bnumber22 = Modify_table(bnumber22)
                        Delet_record90(bnumber22, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber22, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                        Delet_record90(bnumber22, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                    End If

                    ' This runs for every row, whatever its sum6 value, and matches libraa19 on
                    ' the row's own bnumber and bill40 with taa07 set to "sales".
                    Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
                    ' Up_date_mat is called once for each row's material, after that material's
                    ' rows have been deleted.
                    Call Up_date_mat(data_row89("material"), 2)
                Next
                ' bnumber35 comes from m_center of the last row and is cleared once for the whole
                ' invoice, not once per row.
                Delet_record90(bnumber35, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber35, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber35, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                ' VAT rows are removed only when the VAT account is non-empty and bas653 is "1".
                ' If either test fails, no VAT rows are deleted for that account.
                If ACC_VAT <> "" And bas653 = "1" Then

                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If
                If ACC_VAT11 <> "" And bas653 = "1" Then

                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If
                ' The daily table uses a different argument layout: daily7 holds the kind, daily8
                ' the invoice number, daily13 must be empty and daily10 holds the branch (bill40),
                ' as the save wrote it.
                Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", bnumber34)
                Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", bnumber34)

                Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", bnumber34)

                ' The discount, m_tran, amo4, opp_aco and bill8 accounts are cleared with no
                ' emptiness check. Only bill9 and the delivery account below are skipped when they
                ' are empty.
                Delet_record90(bnumber41, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber41, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber41, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber51, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber51, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber51, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                Delet_record90(bnumber43, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber43, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber43, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                Delet_record90(bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                If bnumber20 <> "" Then
                    Delet_record90(bnumber20, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber20, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber20, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If
                If bnumber44 <> "" Then
                    Delet_record90(bnumber44, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber44, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber44, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If

                ' This check reads the form's TextBox2 rather than the loaded row, so the acount
                ' rows are deleted only while that box is filled.
                If TextBox2.Text <> "" Then

                    Delet_record90(bnumber39, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber39, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(bnumber39, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)

                End If

                ' The bill2 rows are removed for four bill16 values: empty, i1, i2 and i18. This
                ' happens after all the other deletes have read what they need. data_set89 is an
                ' in-memory DataSet, so data_row89 can still be read below after its database row
                ' is gone.
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", bnumber34)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", bnumber34)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", bnumber34)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", bnumber34)
                ' bill144 and bill145 come from the last loaded row, because that is where
                ' data_row89 points after the loop. Each non-empty field is passed through
                ' Modify_table three times, and its account rows are then cleared like the others.
                If data_row89("bill144") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill144"))
                    tbba_05 = Modify_table(tbba_05) : tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If
                If data_row89("bill145") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill145"))
                    tbba_05 = Modify_table(tbba_05) : tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", bnumber34)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", bnumber34)
                End If
            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' This block returns the form to a blank invoice: the date is set to now, the defaults
            ' come from bas42 and bas377, the totals are set to "0", and the grid is emptied
            ' through Cler_datagrid.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            ToolStripButton2.Enabled = False

            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42
            ComboBox11.Text = bas377
            TextBox1.Text = "1"

            TextBox2.Text = ""
            TextBox28.Text = ""
            Label29.Text = "0"
            TextBox7.Text = ""
            TextBox43.Text = ""
            TextBox44.Text = ""
            Label111.Text = ""
            TextBox3.Text = ""
            TextBox15.Text = ""

            ComboBox19.Text = ""
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label22.Text = "0"
            Label2.Text = "0"
            Label26.Text = "0"
            TextBox17.Text = "0"

            TextBox8.Text = "0"

            TextBox18.Text = "0"
            DomainUpDown1.Text = "1"
            Cler_datagrid()
            ' A failed Delet_record90 shows its own message and sets del_fail but does not stop
            ' the sequence. The form is still reset, and only the success message is withheld.
            If Not del_fail Then
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows matching two column/value pairs. Null values become empty strings. Errors are
    ''' shown in a message box but do not set del_fail, so a failure here does not affect the
    ''' success check in the click handler.
    ''' </summary>
    Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Table and column names cannot be SQL parameters, so they are wrapped by QuoteName. The
        ' values are bound as @t2 and @t4.
        Dim strSQL As String = "delete from " & QuoteName(table_name) & " where " & QuoteName(t1) & " = @t2 and " & QuoteName(t3) & " = @t4 "
        Dim DelCmd As New SqlCommand(strSQL, oCmd.Connection)
        DelCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        DelCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            DelCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2563")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes rows where four columns equal the given values, with t1/t2, t3/t4, t5/t6 and t7/t8
    ''' as the pairs. Each call opens and closes its own connection. If several rows match, all of
    ''' them are removed, and if none match, nothing happens and no error is raised.
    ''' </summary>
    Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String _
                   , ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' For example, the call with ("daily", "daily7", "i1", "daily8", number, "daily13", "",
        ' "daily10", branch) produces: delete from [daily] where [daily7] = @t2 and [daily8] = @t4
        ' and [daily13] = @t6 and [daily10] = @t8.
        Dim strSQL As String = "delete from " & QuoteName(table_name) & " where " & QuoteName(t1) & " = @t2 and " & QuoteName(t3) & " = @t4 and " & QuoteName(t5) & " = @t6 and " & QuoteName(t7) & " = @t8"
        Dim DelCmd As New SqlCommand(strSQL, oCmd.Connection)
        ' A Nothing value is sent as an empty string. This means a null argument matches rows
        ' whose column holds '' rather than raising an error.
        DelCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        DelCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        DelCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        DelCmd.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            DelCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is caught and not rethrown, so the caller carries on with its
            ' remaining deletes. del_fail records that at least one of them failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4493")
            del_fail = True
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so "a]b" becomes
    ''' "[a]]b]". A Nothing name yields "[]".
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

End Class
