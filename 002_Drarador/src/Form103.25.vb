' Deletes a sales invoice held in bill2, together with every posting tied to its number, after a
' demo check, a permission check and a confirmation. ToolStripButton3_Click reads the invoice rows
' into memory once. It then calls Delet_record90 on each related table for the kinds i1, i2 and
' i18, walks the rows to remove material postings and update each material, deletes the bill2 rows
' and resets the form. The invoice number, user name, settings flags and several account table
' names come from state shared with the rest of the program. The del_fail field carries failures
' from Delet_record90 back to the final message, and Delet_record89 is a two-condition delete that
' reports its own errors.
Imports System.Data
Imports System.Data.SqlClient
Imports AForge.Video
Imports AForge.Video.DirectShow

Imports System.Management
Imports System.Security.Cryptography

Imports QRCoder

Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports System.Windows.Forms

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ' Set by Delet_record90 when a delete fails, so the delete of the invoice does not report success.
    Dim del_fail As Boolean

    ''' <summary>
    ''' Deletes the invoice whose number is in now_number_bill. All stages run inside one Try, so an
    ''' exception stops the remaining deletes and shows its message, and the Finally still restores
    ''' the cursor and clears the progress bar. Postings removed before the exception stay removed.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Most of these hold table names taken from the invoice row. They are set after the first
        ' query and used by the delete calls further down.
        Dim acount, opp_acount, customer1_name, m_center, acount1, opp_aco, m_discount, m_tran, amo4 As String
        Try
            '###############################################################################################################################Demo Start 

            If demo1 = "1" Then
                ' In demo mode c_dem runs with the invoice table name. If it leaves tajw equal to
                ' "d", the form shows GroupBox23, disables ToolStripButton2, this button and two
                ' menu items, and returns before anything is deleted.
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

            '###############################################################################################################################Demo End

            If uselld = "1" Then
                ' Only users with uselld equal to "1" reach this prompt; any other value goes to
                ' the Else branch and its no-permission message. Cancelling here leaves all data
                ' untouched.
                Dim result26 As Integer = MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result26 <> DialogResult.OK Then
                    Exit Sub
                End If

                ' The action is logged before any data is removed, so the log entry exists even
                ' when the handler later finds no rows or stops on an exception. The time is
                ' recorded twice, once in 12-hour "hh:mm tt" form and once in 24-hour "HH:mm"
                ' form.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
                Cursor = Cursors.WaitCursor
                ' del_fail is a form field, so it must be cleared here. Otherwise a failure left
                ' from an earlier delete would hide this delete's success message.
                del_fail = False
                Dim tbba_04, com_acc, tt_acc As String
                ' Only rows with an empty bill31 are read, and each row is one invoice line
                ' sharing the same bnumber. The number goes through Modify_num here and in the
                ' final bill2 deletes, while postings in the other tables are matched on
                ' now_number_bill unchanged.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber "
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill))
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                ' kk89 is the index of the last row: three rows give 2. An invoice with no rows
                ' gives -1, so the handler returns without deleting anything, and the Finally
                ' still resets the cursor.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    Exit Sub
                End If
                ' Header values such as the customer and the account table names are read from the
                ' last row only.
                data_row89 = data_set89.Tables(0).Rows(kk89)
                customer1_name = data_row89("bill40")

                ' Extra account tables are cleared only for invoices whose bill16 is "i18". For
                ' each non-empty column among bill23, bill79, bill88, bill24, bill86 and bill89,
                ' the stored name is passed through Modify_table three times, and that table loses
                ' this invoice's postings of kinds i1, i2 and i18.
                If data_row89("bill16") = "i18" Then

                    ''Delet S_Fixed
                    If data_row89("bill23") <> "" Then
                        tbba_04 = Modify_table(data_row89("bill23"))
                        tbba_04 = Modify_table(tbba_04)
                        tbba_04 = Modify_table(tbba_04)
                        ' Each Delet_record90 call passes a table followed by column and value
                        ' pairs: the bnumber column with the invoice number, the kind column with
                        ' one value, a column with an empty string, and the customer column with
                        ' customer1_name. The three calls differ only in the kind, one each for
                        ' i1, i2 and i18.
                        Delet_record90(tbba_04, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(tbba_04, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(tbba_04, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)

                    End If


                    ''Delet bnk_tax
                    If data_row89("bill79") <> "" Then
                        com_acc = Modify_table(data_row89("bill79"))
                        com_acc = Modify_table(com_acc)
                        com_acc = Modify_table(com_acc)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If
                    ''Delet bnk_fixed
                    If data_row89("bill88") <> "" Then
                        tt_acc = Modify_table(data_row89("bill88"))
                        tt_acc = Modify_table(tt_acc)
                        tt_acc = Modify_table(tt_acc)
                        Delet_record90(tt_acc, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(tt_acc, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(tt_acc, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If
                    ''Delet My_Cust
                    If data_row89("bill24") <> "" Then
                        com_acc = Modify_table(data_row89("bill24"))
                        com_acc = Modify_table(com_acc)
                        com_acc = Modify_table(com_acc)

                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If
                    If data_row89("bill86") <> "" Then
                        com_acc = Modify_table(data_row89("bill86"))
                        com_acc = Modify_table(com_acc)
                        com_acc = Modify_table(com_acc)

                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If
                    ''Delet paid_my_cust
                    If data_row89("bill89") <> "" Then
                        com_acc = Modify_table(data_row89("bill89"))
                        com_acc = Modify_table(com_acc)
                        com_acc = Modify_table(com_acc)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(com_acc, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If
                End If

                ' These names come from the last row. The loop below reassigns data_row89 but
                ' finishes on that same last row, so the later reads of bill144 and bill145 still
                ' see it.
                m_center = Modify_table(data_row89("m_center"))
                m_center = Modify_table(m_center)
                m_center = Modify_table(m_center)
                acount = Modify_table(data_row89("bill8"))
                acount = Modify_table(acount)
                acount = Modify_table(acount)

                acount1 = Modify_table(data_row89("acount"))
                acount1 = Modify_table(acount1)
                acount1 = Modify_table(acount1)
                opp_aco = Modify_table(data_row89("opp_aco"))
                opp_aco = Modify_table(opp_aco)
                opp_aco = Modify_table(opp_aco)

                m_discount = Modify_table(data_row89("m_discount"))
                m_discount = Modify_table(m_discount)
                m_discount = Modify_table(m_discount)
                m_tran = Modify_table(data_row89("m_tran"))
                m_tran = Modify_table(m_tran)
                m_tran = Modify_table(m_tran)
                amo4 = Modify_table(data_row89("amo4"))
                amo4 = Modify_table(amo4)
                amo4 = Modify_table(amo4)
                opp_acount = Modify_table(data_row89("bill9"))
                opp_acount = Modify_table(opp_acount)
                opp_acount = Modify_table(opp_acount)
                ' ACC_VAT and ACC_VAT11 are not declared in this method, so this handler
                ' overwrites state shared outside it.
                ACC_VAT = Modify_table(data_row89("bill97"))
                ACC_VAT = Modify_table(ACC_VAT)
                ACC_VAT = Modify_table(ACC_VAT)

                ACC_VAT11 = Modify_table(data_row89("bill151"))
                ACC_VAT11 = Modify_table(ACC_VAT11)
                ACC_VAT11 = Modify_table(ACC_VAT11)

                ' This tax table name comes from what ComboBox22 currently shows, not from the
                ' invoice row. Its postings are removed only while that box holds text.
                If Not ComboBox22.Text = "" Then
                    Tax_dec1 = Modify_table(ComboBox22.Text)
                    Tax_dec1 = Modify_table(Tax_dec1)
                    Tax_dec1 = Modify_table(Tax_dec1)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(Tax_dec1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If

                Dim raqm2, acu, kind, raqm4 As String
                ' Processes every invoice line from the first row to the last; with kk89 = 2 it
                ' handles rows 0, 1 and 2. The string "0" is converted to the numeric loop start.
                For ty = "0" To kk89
                    data_row89 = data_set89.Tables(0).Rows(ty)
                    ' raqm2 is the table holding the line's material postings, obtained through
                    ' Get_t on the material with argument 3. acu, read from sum6, decides which
                    ' postings go.
                    raqm2 = Get_t(data_row89("material"), 3)
                    acu = data_row89("sum6")
                    kind = data_row89("kind")
                    ' ppr is read right after Sppr receives the current and last index, so the
                    ' progress bar moves forward with each line.
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr

                    ' sum6 values 1 and 6 remove only the material's own postings. A value of 4
                    ' also clears the tables listed for the material in drarador009, and 5 also
                    ' clears the account table named by the line's kind. Any other value removes
                    ' no postings but still reaches the libraa19 delete and Up_date_mat below.
                    If acu = "1" Or acu = 6 Then
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", customer1_name)
                    ElseIf acu = 4 Then
                        ' The material's component rows are read with a parameterised query. Each
                        ' taa05 value, passed through Get_t with argument 2, names a table whose
                        ' postings for this invoice are removed before the material's own table.
                        query3 = "select * from drarador009 where taa01 = @taa01"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", CStr(data_row89("material")))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)

                        ' With no matching rows, kk3 is -1 and the inner loop is skipped, so only
                        ' the material's own postings are removed.
                        kk3 = data_set3.Tables(0).Rows.Count - 1

                        For ty2 As Integer = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(ty2)
                            raqm4 = data_row3("taa05")

                            raqm4 = Get_t(raqm4, 2)

                            Delet_record90(raqm4, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", customer1_name)
                            Delet_record90(raqm4, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", customer1_name)
                            Delet_record90(raqm4, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", customer1_name)
                        Next

                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", customer1_name)
                    ElseIf acu = 5 Then

                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", customer1_name)
                        Delet_record90(raqm2, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", customer1_name)

                        ' kind is read again from the row and passed through Modify_table three
                        ' times. The table cleared here is therefore named by the converted value,
                        ' not the raw kind read at the top of the loop.
                        kind = Modify_table(data_row89("kind"))
                        kind = Modify_table(kind)
                        kind = Modify_table(kind)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                    End If

                    ' Whatever sum6 holds, each line's libraa19 entries are deleted, matched on
                    ' the line's bnumber, its customer and the constant "sales". Up_date_mat then
                    ' runs on the material with argument 2, after its postings for this invoice
                    ' are gone.
                    Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
                    Up_date_mat(data_row89("material"), 2)

                Next

                ' The m_center table is cleared for all three kinds only when the invoice names
                ' one.
                If m_center <> "" Then
                    Delet_record90(m_center, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(m_center, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(m_center, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If

                ''delete VAT
                If ACC_VAT <> "" And bas653 = "1" Then
                    ' The tables named in bill97 and bill151 are cleared only when bas653 is "1";
                    ' with any other setting their postings are left in place.
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If

                ''delete VAT11
                If ACC_VAT11 <> "" And bas653 = "1" Then
                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If

                ' The daily table takes its pairs in a different order: daily7 is matched to the
                ' kind and daily8 to the invoice number. In the account tables the number comes
                ' first.
                Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", customer1_name)
                Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", customer1_name)
                Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", customer1_name)
                ' The m_discount, m_tran, amo4, opp_aco and bill8 tables are cleared without an
                ' empty-name check. The opp_acount and acount1 tables below are cleared only under
                ' a condition.
                Delet_record90(m_discount, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(m_discount, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(m_discount, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(m_tran, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(m_tran, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(m_tran, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(amo4, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(opp_aco, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(opp_aco, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(opp_aco, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(acount, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(acount, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                Delet_record90(acount, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                If opp_acount <> "" Then
                    Delet_record90(opp_acount, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(opp_acount, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(opp_acount, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If
                ' acount1 is cleared only while TextBox2 holds text, so this step depends on the
                ' form's current state rather than on the invoice row.
                If Not TextBox2.Text = "" Then
                    Delet_record90(acount1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(acount1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(acount1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If
                ' The invoice rows go after the postings that refer to them. Four calls cover an
                ' empty bill16 and the kinds i1, i2 and i18, and bill31 is matched to an empty
                ' string as in the first query.
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", customer1_name)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", customer1_name)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", customer1_name)
                Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", customer1_name)
                ' data_row89 is still the last row held in memory, so bill144 and bill145 can be
                ' read even though the bill2 rows were just deleted. tbba_05 is not declared here
                ' and is overwritten as shared state.
                If data_row89("bill144") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill144"))
                    tbba_05 = Modify_table(tbba_05)
                    tbba_05 = Modify_table(tbba_05)

                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)

                End If
                If data_row89("bill145") <> "" Then
                    tbba_05 = Modify_table(data_row89("bill145"))
                    tbba_05 = Modify_table(tbba_05)
                    tbba_05 = Modify_table(tbba_05)

                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", customer1_name)
                    Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", customer1_name)
                End If

            Else
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", vbInformation + vbMsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' Resets the form to a blank invoice. The defaults bas42 and bas377 go back into
            ' ComboBox3 and ComboBox11, counters and totals return to "0", and Cler_datagrid is
            ' called for the grid.
            ToolStripLabel4.Visible = False
            ToolStripLabel5.Visible = True
            ToolStripButton2.Enabled = False
            DateTimePicker1.Value = Now
            ComboBox3.Text = bas42
            ComboBox11.Text = bas377
            TextBox1.Text = "1"
            TextBox2.Text = ""
            TextBox28.Text = ""
            TextBox50.Text = ""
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

            ' The reset above runs whether or not any delete failed; only the success message
            ' depends on del_fail.
            If Not del_fail Then
                MsgBox("تمت عملية الحذف بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            ' Any exception from a query, a conversion or a delete call ends here. The remaining
            ' steps, including the form reset, are skipped.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2562")
        Finally
            ' Runs on every exit, including the early returns for the demo check, a cancelled
            ' prompt and an invoice with no rows.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub
    '#####################################################################################################
    'Delete Record
    Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Deletes the rows of table_name where column t1 equals t2 and column t3 equals t4. The
        ' table and column names are joined into the SQL text, so they must be valid identifiers;
        ' only the two values are sent as parameters.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlq As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4 "
        ' The command uses the connection stored on oCmd, which is not declared in this method. A
        ' new connection replaces it on each call.
        Dim loginCmd As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand(sqlq, oCmd.Connection)
        ' If() substitutes an empty string when a value is Nothing, so such a call matches rows
        ' where that column holds an empty string.
        loginCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        loginCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        ' Errors from opening the connection or running the delete are shown in a message box and
        ' not rethrown, and del_fail is not set. The caller therefore carries on as if the delete
        ' succeeded. The Finally closes the connection either way.
        Try
            oCmd.Connection.Open()
            loginCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2563")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
