' Deletes a sales invoice, along with the rows in other tables that carry its number, and then
' clears the invoice form. The ToolStripButton3 click handler loads the invoice's bill2 rows and
' derives table names from their columns and from some on-screen fields. It then calls
' Delet_record90 many times, once per table and type code. Delet_record90 builds a DELETE with
' four equality conditions, quoting identifiers through Quote_name and passing values as
' parameters. The handler and Delet_record90 share the del_fail flag: the handler clears it before
' the first delete and reads it after the last one to decide whether to report success.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports QRCoder
Imports System.Management

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ' Set by Delet_record90 when a delete fails, so the delete of the invoice does not report success.
    Dim del_fail As Boolean

    ''' <summary>
    ''' Handles the delete button. The steps run in this order: a demo-mode gate, a permission gate,
    ''' a confirmation prompt, an audit call, the lookup of the invoice rows, the deletes (linked
    ''' tables, per-item tables, daily, bill2, and two late linked tables), and finally the form
    ''' reset. The success message appears only if every step ran without an exception.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try

            Dim Acc_bnumber As String
            Dim Acc_hsom As String
            Dim Acc_tasnif As String
            Dim Acc_Tax_Dec As String
            Dim acc_aco As String
            Dim acc_aco_op As String
            Dim Acc_mtran As String
            Dim acc_discout As String
            Dim acc_id_nqdy2 As String
            Dim acc_mbhsilat As String
            Dim NAMAAD As String
            Dim TTT2 As String
            Dim NAMAAD2 As String

            ' When demo1 is "1", c_dem is called first. If tajw is "d" afterwards, GroupBox23 is
            ' brought to the front, the delete-related buttons and menu items are disabled, and
            ' nothing is deleted.
            If demo1 = "1" Then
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

            ' Any value of uselld other than "1" goes to the Else branch, which shows a
            ' no-permission message and exits without touching the database.
            If uselld = "1" Then

                Dim result_mess_del As Integer
                ' The DialogResult is stored as an Integer and compared with OK. Cancel or closing
                ' the box leaves the handler before the audit call and before any delete.
                result_mess_del = MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result_mess_del = DialogResult.OK Then
                    'do nothing
                Else
                    Exit Sub
                End If

                ' This call comes before the lookup, so it runs even when no matching invoice rows
                ' are found afterwards.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

                Me.Cursor = Cursors.WaitCursor
                ' The flag is cleared on every run, so a failure from an earlier delete does not
                ' hide the success message of this one.
                del_fail = False

                ' Only rows whose bill31 is empty text are loaded. The number is passed through
                ' Modify_num, and a Nothing result becomes an empty string.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber "
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill), ""))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                ' This is the index of the last row, or -1 when nothing matched. With -1, nothing
                ' is deleted.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                ' The Exit Sub still passes through Finally, so the cursor and progress bar are
                ' reset. The form is not cleared and no message is shown.
                If kk89 < 0 Then
                    Exit Sub
                End If
                ' Header values are read from the last matched row. The loop further down leaves
                ' data_row89 on this same row when it ends.
                data_row89 = data_set89.Tables(0).Rows(kk89)
                ' This bill40 value is the fourth filter (t8) of every Delet_record90 call below,
                ' so only rows with this same value are removed.
                acc_id_nqdy2 = data_row89("bill40")

                ' These six columns are examined only when bill16 is "i18". Each non-empty one,
                ' passed three times through Modify_table, becomes a table name. That table then
                ' gets three deletes, one for each type code i1, i2 and i18, always filtered on
                ' bnumber, an empty acunt15 and the bill40 value.
                If data_row89("bill16") = "i18" Then
                    If data_row89("bill23") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill23"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        ' Traced example: with table X, number "125" and bill40 "3", the call runs
                        ' delete from [X] where [bnumber] = @p1 and [acunt7] = @p2 and [acunt15] =
                        ' @p3 and [acunt11] = @p4, with @p1 "125", @p2 "i1", @p3 "" and @p4 "3".
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    If data_row89("bill79") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill79"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    If data_row89("bill88") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill88"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    If data_row89("bill24") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill24"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    If data_row89("bill86") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill86"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    If data_row89("bill89") <> "" Then
                        acc_mbhsilat = Modify_table(data_row89("bill89"))
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        acc_mbhsilat = Modify_table(acc_mbhsilat)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(acc_mbhsilat, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If


                End If


                ' The header table names are captured before the item loop, because the loop
                ' reassigns data_row89 row by row.
                Acc_bnumber = Modify_table(data_row89("m_center"))
                Acc_bnumber = Modify_table(Acc_bnumber)
                Acc_bnumber = Modify_table(Acc_bnumber)

                Acc_hsom = Modify_table(data_row89("bill8"))
                Acc_hsom = Modify_table(Acc_hsom)
                Acc_hsom = Modify_table(Acc_hsom)

                acc_aco = Modify_table(data_row89("acount"))
                acc_aco = Modify_table(acc_aco)
                acc_aco = Modify_table(acc_aco)

                acc_aco_op = Modify_table(data_row89("opp_aco"))
                acc_aco_op = Modify_table(acc_aco_op)
                acc_aco_op = Modify_table(acc_aco_op)

                acc_discout = Modify_table(data_row89("m_discount"))
                acc_discout = Modify_table(acc_discout)
                acc_discout = Modify_table(acc_discout)

                Acc_mtran = Modify_table(data_row89("m_tran"))
                Acc_mtran = Modify_table(Acc_mtran)
                Acc_mtran = Modify_table(Acc_mtran)

                Acc_Tax_Dec = Modify_table(data_row89("amo4"))
                Acc_Tax_Dec = Modify_table(Acc_Tax_Dec)
                Acc_Tax_Dec = Modify_table(Acc_Tax_Dec)

                Acc_tasnif = Modify_table(data_row89("bill9"))
                Acc_tasnif = Modify_table(Acc_tasnif)
                Acc_tasnif = Modify_table(Acc_tasnif)

                ' ACC_VAT is not a local variable, so the value set here is still held after the
                ' handler returns.
                ACC_VAT = Modify_table(data_row89("bill97"))
                ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT = Modify_table(ACC_VAT)

                ' This table name comes from the combo box text as it reads at delete time, not
                ' from the stored invoice row. With the box empty, these deletes are skipped.
                If ComboBox22.Text <> "" Then
                    Tax_dec1 = Modify_table(ComboBox22.Text)
                    Tax_dec1 = Modify_table(Tax_dec1)
                    Tax_dec1 = Modify_table(Tax_dec1)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

                'حذف التوريد

                For ty = "0" To kk89
                    ' Every matched row is visited, from index 0 up to and including kk89. When
                    ' kk89 is 0, only the single row is processed.
                    data_row89 = data_set89.Tables(0).Rows(ty)
                    NAMAAD = Get_t(data_row89("material"), 3)
                    ' sum6 is kept as text, and it chooses which per-item deletes run. "1" and 6
                    ' delete from the item's own table only. 4 also deletes from each linked
                    ' drarador009 table. 5 also deletes from a table derived from kind. Any other
                    ' value skips the per-item deletes, but the Delet_record91 and Up_date_mat
                    ' calls at the end of the loop body still run.
                    TTT2 = data_row89("sum6")
                    Dim nawaa As String = data_row89("kind")

                    ' Sppr receives the current index and the last index, and ProgressBar1 then
                    ' shows ppr.
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr

                    ' TTT2 is compared with text and with numbers. A sum6 of "6" matches the first
                    ' branch through the numeric comparison, and "4" falls to the second branch.
                    If TTT2 = "1" Or TTT2 = 6 Then
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", acc_id_nqdy2)
                    ElseIf TTT2 = 4 Then
                        ' Finds every drarador009 row whose taa01 equals this item's material
                        ' value. When there are none, kk3 is -1 and the inner loop does nothing.
                        query3 = "select * from drarador009 where taa01 = @material"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@material", Convert.ToString(data_row89("material")))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For it = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(it)

                            ' Each linked row's taa05, passed through Get_t with 2, names a table
                            ' whose rows for this invoice are removed before the item's own table.
                            NAMAAD2 = data_row3("taa05")
                            NAMAAD2 = Get_t(NAMAAD2, 2)

                            Delet_record90(NAMAAD2, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", acc_id_nqdy2)
                            Delet_record90(NAMAAD2, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", acc_id_nqdy2)
                            Delet_record90(NAMAAD2, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Next

                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", acc_id_nqdy2)
                    ElseIf TTT2 = 5 Then
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", acc_id_nqdy2)
                        Delet_record90(NAMAAD, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", acc_id_nqdy2)

                        ' In this branch kind is reworked through Modify_table three times and
                        ' used as a table with the acunt column layout, not the mat layout.
                        nawaa = Modify_table(data_row89("kind"))
                        nawaa = Modify_table(nawaa)
                        nawaa = Modify_table(nawaa)

                        Delet_record90(nawaa, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(nawaa, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                        Delet_record90(nawaa, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                    End If

                    ' This runs for every row whatever its sum6 value. It gets libraa19 and the
                    ' row's own bnumber and bill40 values, with "sales" for taa07. Up_date_mat is
                    ' called only after that row's deletes.
                    Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
                    Up_date_mat(data_row89("material"), 2)
                Next

                'حذف القيود
                If Acc_bnumber <> "" Then
                    ' The m_center table is skipped when its name is empty. The discount, m_tran,
                    ' amo4, opp_aco and bill8 tables below are deleted from without an emptiness
                    ' check.
                    Delet_record90(Acc_bnumber, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Acc_bnumber, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Acc_bnumber, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

                ' VAT rows are removed only when bas653 is also "1". And evaluates both sides,
                ' which is harmless here because both are plain comparisons.
                If ACC_VAT <> "" And bas653 = "1" Then
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

                ' The daily table uses a different column layout. daily7 holds the type, daily8
                ' the invoice number, daily13 must be empty text and daily10 the branch (bill40).
                Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", acc_id_nqdy2)
                Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", acc_id_nqdy2)
                Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", acc_id_nqdy2)

                Delet_record90(acc_discout, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(acc_discout, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(acc_discout, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)

                Delet_record90(Acc_mtran, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_mtran, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_mtran, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)

                Delet_record90(Acc_Tax_Dec, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_Tax_Dec, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_Tax_Dec, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)

                Delet_record90(acc_aco_op, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(acc_aco_op, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(acc_aco_op, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)

                Delet_record90(Acc_hsom, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_hsom, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                Delet_record90(Acc_hsom, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)

                If Acc_tasnif <> "" Then
                    Delet_record90(Acc_tasnif, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Acc_tasnif, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(Acc_tasnif, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

                ' Whether the acount table is cleared depends on TextBox2 being non-empty at
                ' delete time. TextBox2 is emptied afterwards in the form reset.
                If TextBox2.Text <> "" Then
                    Delet_record90(acc_aco, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(acc_aco, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(acc_aco, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

                'حذف الفاتورة
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", acc_id_nqdy2)
                ' Together with the unnumbered call above, four deletes cover bill16 values "",
                ' i1, i2 and i18. The bnumber filter uses Modify_num(now_number_bill), as the
                ' lookup did, while the linked-table deletes use now_number_bill unchanged.
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", acc_id_nqdy2)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", acc_id_nqdy2)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", acc_id_nqdy2)

                ' Reading bill144 still works after the bill2 rows are gone, because data_row89 is
                ' the last row of the DataSet filled earlier and lives in memory.
                If data_row89("bill144") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill144"))
                    tbba_05 = Modify_table(tbba_05)
                    tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If
                ' This is handled exactly like bill144: a non-empty name is reworked three times
                ' and gets the three typed deletes.
                If data_row89("bill145") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill145"))
                    tbba_05 = Modify_table(tbba_05)
                    tbba_05 = Modify_table(tbba_05)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", acc_id_nqdy2)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", acc_id_nqdy2)
                End If

            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            ' The form reset runs only after the delete path finishes without an exception.
            ' Defaults come from bas42 and bas377, the counters go back to "0" or "1", and
            ' Cler_datagrid empties the item grid.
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
            Label25.Text = "0"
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

            ' Each Delet_record90 call shows its own error and returns normally. A failed single
            ' delete does not stop later steps, but the success message is then not shown.
            If Not del_fail Then
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
            Exit Sub
        Catch ex As Exception
            ' Each delete opens its own connection and runs without a shared transaction. Rows
            ' removed before an exception therefore stay removed, and the form is not reset.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2562")
        Finally
            ' Finally runs on every exit from the Try, including each Exit Sub, so the wait cursor
            ' set before the lookup is always restored.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub

    Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Column and table names go through Quote_name, while values travel only as parameters. A
        ' Nothing value is sent as an empty string, so it matches empty text and not NULL.
        Dim strSQL As String = "delete from " & Quote_name(table_name) & " where " & Quote_name(t1) & " = @p1 and " & Quote_name(t3) & " = @p2 "
        Dim oCommand = New SqlCommand(strSQL, oCmd.Connection)
        oCommand.Parameters.AddWithValue("@p1", If(t2, ""))
        oCommand.Parameters.AddWithValue("@p2", If(t4, ""))

        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2563")
        Finally
            ' The connection is closed in Finally, so it is released whether the delete succeeds
            ' or throws.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2, t3 equals t4, t5 equals t6 and t7
    ''' equals t8. A row must meet all four conditions to be removed. Passing "" as a value matches
    ''' only empty text.
    ''' </summary>
    Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' oCmd serves only as a holder for a fresh connection on each call. The statement actually
        ' executed is oCommand.
        Dim strSQL As String = "delete from " & Quote_name(table_name) & " where " & Quote_name(t1) & " = @p1 and " & Quote_name(t3) & " = @p2 and " & Quote_name(t5) & " = @p3 and " & Quote_name(t7) & " = @p4"
        Dim oCommand = New SqlCommand(strSQL, oCmd.Connection)
        oCommand.Parameters.AddWithValue("@p1", If(t2, ""))
        oCommand.Parameters.AddWithValue("@p2", If(t4, ""))
        oCommand.Parameters.AddWithValue("@p3", If(t6, ""))
        oCommand.Parameters.AddWithValue("@p4", If(t8, ""))

        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4493")
            ' The flag is only ever set here. Clearing it is the caller's job before a series of
            ' deletes.
            del_fail = True
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets so it can be used as a SQL Server identifier. An input that
    ''' is already bracketed is first unwrapped and its doubled ] restored, so quoting it again
    ''' gives the same result. For example, "[a]]b]" becomes "a]b" and then "[a]]b]" once more, and
    ''' " my]tab " becomes "[my]]tab]".
    ''' </summary>
    Private Function Quote_name(ByVal name As String) As String
        ' Nothing is treated as empty, and the result is then "[]".
        Dim n As String = If(name, "").Trim()
        If n.Length >= 2 AndAlso n.StartsWith("[") AndAlso n.EndsWith("]") Then
            n = n.Substring(1, n.Length - 2).Replace("]]", "]")
        End If
        Return "[" & n.Replace("]", "]]") & "]"
    End Function

End Class
