' Rewrites a saved sales invoice in the database so that it matches the current state of the form.
' The method first reads the saved bill2 rows for the bill number. The last of those rows supplies
' every account name that was used, and each name passes through Modify_table before it becomes a
' table name for the Delet_record90 calls. The account tables, the material tables, daily and
' bill2 are all cleared before anything is posted again. The grid loop then rebuilds the bill2
' rows, the material rows and the revenue postings. After it, the header postings for the
' customer, the payments, the cards, the discount, the freight and the commission follow, chosen
' by KIND_R and depk. Much of the state lives in values not declared in the method, such as
' data_row89, defaa, gold_mmed1, tqm22 and per_ss, and several per-row locals carry their values
' from one grid row to the next.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Math
Imports System.Data
Imports System.Data.DataTable
Imports DevComponents

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits a saved sales invoice in two phases. First it deletes every row the saved invoice left
    ''' in the account tables, the material tables, daily and bill2. Then it reposts the grid, the
    ''' payment entries, the discount, the freight and the commission transfer from the current form
    ''' values. The method opens no transaction of its own, so an exception shows a message and
    ''' stops with the earlier calls already made.
    ''' </summary>
    Sub Upd()
        Try
            ' The edit is logged before anything else, so the log entry exists even when a later
            ' step fails.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' A negative value in TextBox8 is reset to "0" before it is copied into tran, the
            ' bill2 rows and tq4.
            If Val(TextBox8.Text.Trim) < 0 Then
                TextBox8.Text = "0"
            End If
            Dim data_set2 As New System.Data.DataSet
            ' Decimal locals start at 0 on every call. tq11 depends on this, because it sums
            ' service amounts from zero across the grid loop.
            Dim t, t2, t4, t5, t44, tpr1, total5, total4x, un1, un2, t4x As Decimal
            Dim tq, tq1, tq2, tq3, tq4, tq5, tq6, tq11 As Decimal
            Dim mmm1, mmm2, mk1, uniq1, un11, un21, t2x, t5x, t6x, t7x, t10x As Decimal
            ' math and d2 are Integers, so tests such as math = "1" convert the string to a number
            ' before comparing. math is declared once for the whole method, so it keeps its value
            ' from one grid row to the next unless the material lookup replaces it.
            Dim math, d2 As Integer
            Dim UNI1, UNI2, UNI3, UNII1, UNII2, UNII3, name3, kind1, code_mat, m_uni, code_acc_mat_ba, code_acc_mat_sa As String
            Dim material, material1, kind, row_math, bill_payment, t_payment, t_p15, t_p16, t_p17, ns As String

            ' rtd is used with LIKE and surrounding wildcards, so any bkind that contains it
            ' matches.
            rtd = "مبيع"
            ' With ucda = "1" the lookup covers every branch. Otherwise bill40 must equal
            ' now_branch.
            If ucda = "1" Then
                ' Only bill2 rows with an empty bill31 count as the saved invoice. The bill2
                ' deletions later pass the same empty bill31 condition, so the rows read here are
                ' the rows removed there.
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                ' Appending "" turns a Nothing value into an empty string, so the parameter always
                ' receives a string rather than a null. The same idiom is used on every query
                ' parameter in this method.
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                ' kk89 is the index of the last returned row, so 0 means one row and -1 means
                ' none. The fallback lookup, the choice of data_row89 and the bounds of the
                ' deletion loop all rely on this convention.
                kk89 = data_set89.Tables(0).Rows.Count - 1
                ' When no row matches by kind, a second lookup tries old_orderz before the method
                ' gives up.
                If kk89 < 0 Then
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            Else
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind and bill40=@branch"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz and bill40=@branch"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            End If
            ' The header fields read next (m_center, bill40, bill43, bill9, acount, opp_aco and
            ' the other account fields) all come from this row, which is the last row returned.
            ' When kk89 is -1, data_row89 is not replaced here.
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            End If
            Dim bas01, gro1, acc2, tran1, acc3, acc4, bast, bas03, bas49 As String
            Dim t_acc1 As String
            ' Every account name here goes through Modify_table three times before it is used as a
            ' table name. The same count is applied to the names passed to Delet_record90 below.
            bas49 = Modify_table(data_row89("m_center"))
            bas49 = Modify_table(bas49)
            bas49 = Modify_table(bas49)
            ' gro1 is the branch saved on the invoice. It is the last key of every Delet_record90
            ' call below, so the deletions reach only rows stored under that branch. The daily
            ' calls are the exception, because they also clear an empty branch.
            gro1 = data_row89("bill40")
            bas01 = data_row89("bill43")
            ' An empty bill43 uses bas249.
            If data_row89("bill43") = "" Then
                bas01 = bas249
            Else
                t_acc1 = Modify_table(bas01)
                t_acc1 = Modify_table(t_acc1)
                t_acc1 = Modify_table(t_acc1)
                ' When the probe returns any row or throws, bas01 becomes bas249. Only an empty
                ' result keeps the bill43 value.
                Try
                    ' A table name cannot be passed as a SQL parameter, so t_acc1 is written into
                    ' the query text. Because of "top 1", kk47 can only be 0 or -1, so the probe
                    ' answers only whether the table holds any row.
                    strSQL47 = "select top 1 * from " & t_acc1 & " "
                    data_adapter47 = New System.Data.SqlClient.SqlDataAdapter(strSQL47, CSUD)
                    data_set47 = New System.Data.DataSet
                    data_adapter47.Fill(data_set47)
                    kk47 = data_set47.Tables(0).Rows.Count - 1
                    If kk47 >= 0 Then
                        bas01 = bas249
                    End If
                Catch ex As Exception
                    bas01 = bas249
                End Try
            End If
            ' Whichever value bas01 ended with, the bill43 value or the bas249 fallback, it is
            ' transformed here. t_acc1 served only the probe and is not used again.
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            ' An empty bill9 falls back to bas41.
            If data_row89("bill9") = "" Then
                bas03 = Modify_table(bas41)
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            Else
                bas03 = Modify_table(data_row89("bill9"))
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            End If
            ' bast comes from the saved acount field. Unlike acc2, it is cleared further down only
            ' when its transformed name is not empty.
            bast = Modify_table(data_row89("acount"))
            bast = Modify_table(bast)
            bast = Modify_table(bast)
            ' acc2 comes from the saved opp_aco field and is cleared for all three kinds without
            ' an empty check.
            acc2 = Modify_table(data_row89("opp_aco"))
            acc2 = Modify_table(acc2)
            acc2 = Modify_table(acc2)
            ' The saved m_discount account wins. When it is empty, ComboBox8 is used, and m_sdis_s
            ' when ComboBox8 is blank too.
            If data_row89("m_discount") = "" Then
                If ComboBox8.Text.Trim() = "" Then
                    acc3 = m_sdis_s
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                Else
                    acc3 = ComboBox8.Text.Trim()
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                End If
            Else
                acc3 = Modify_table(data_row89("m_discount"))
                acc3 = Modify_table(acc3)
                acc3 = Modify_table(acc3)
            End If

            ' The saved amo4 account wins. When it is empty and ComboBox10 is blank, selbox is
            ' used.
            If data_row89("amo4") = "" Then
                If ComboBox10.Text.Trim() = "" Then
                    acc4 = selbox
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                Else
                    acc4 = ComboBox9.Text.Trim
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                End If
            Else
                acc4 = Modify_table(data_row89("amo4"))
                acc4 = Modify_table(acc4)
                acc4 = Modify_table(acc4)
            End If

            ' The saved m_tran wins. When it is empty, ComboBox9 is used, and m_tran_s when
            ' ComboBox9 is blank.
            If data_row89("m_tran") = "" Then
                If ComboBox9.Text.Trim() = "" Then
                    tran1 = m_tran_s
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                Else
                    tran1 = ComboBox9.Text.Trim
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                End If
            Else
                tran1 = Modify_table(data_row89("m_tran"))
                tran1 = Modify_table(tran1)
                tran1 = Modify_table(tran1)
            End If

            ' The two VAT accounts come from bill97 and bill151. They are cleared at 317-331 only
            ' when bas653 is "1".
            ACC_VAT = Modify_table(data_row89("bill97"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT11 = Modify_table(data_row89("bill151"))
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ' The extra accounts in bill23, bill79, bill88, bill24, bill86 and bill89 are cleared
            ' only when the saved bill16 is i18. Each is cleared for i1, i2 and i18, so rows are
            ' removed whichever of these kinds they were stored under.
            If data_row89("bill16") = "i18" Then
                If data_row89("bill23") <> "" Then
                    t_p15 = Modify_table(data_row89("bill23"))
                    t_p15 = Modify_table(t_p15)
                    t_p15 = Modify_table(t_p15)
                    ' After the table name, the arguments come in column and value pairs: bnumber
                    ' with the bill number, acunt7 with the kind, acunt15 with an empty value, and
                    ' acunt11 with the branch gro1. Every account-table deletion in this method
                    ' follows this order.
                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill79") <> "" Then
                    t_p16 = Modify_table(data_row89("bill79"))
                    t_p16 = Modify_table(t_p16)
                    t_p16 = Modify_table(t_p16)
                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill88") <> "" Then
                    t_p17 = Modify_table(data_row89("bill88"))
                    t_p17 = Modify_table(t_p17)
                    t_p17 = Modify_table(t_p17)
                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                ' ns is shared by the bill24, bill86 and bill89 blocks. Each block rebuilds it
                ' before its three calls, so no block works with a name left by another block.
                If data_row89("bill24") <> "" Then
                    ns = Modify_table(data_row89("bill24"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill86") <> "" Then
                    ns = Modify_table(data_row89("bill86"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill89") <> "" Then
                    ns = Modify_table(data_row89("bill89"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
            End If

            ' An empty bill8 or a bill8 of "0" falls back to d_payment.
            If data_row89("bill8") = "" Then
                bill_payment = d_payment
            ElseIf data_row89("bill8") = "0" Then
                bill_payment = d_payment
            Else
                bill_payment = data_row89("bill8")
            End If

            t_payment = Modify_table(bill_payment)
            t_payment = Modify_table(t_payment)
            t_payment = Modify_table(t_payment)

            ' When kk89 is -1 the loop does not run, and only the header-level deletions below
            ' take place.
            For ty = "0" To kk89
                ' data_row89 is overwritten on each pass. When the loop ends it again holds the
                ' last row, because the loop stops at kk89. The later reads of bill144 and bill145
                ' therefore see the same row that the header reads used.
                data_row89 = data_set89.Tables(0).Rows(ty)
                ' The saved material value goes through Get_t with argument 3, and the result
                ' serves as the table name for this line's material deletions.
                material = Get_t(data_row89("material"), 3)
                ' row_math is a String. Comparing it with 4, 5 or 6 converts it to a number, and
                ' VB's Or evaluates both sides. A sum6 value that does not convert to a number
                ' therefore throws, and the edit ends in the Catch.
                row_math = data_row89("sum6")
                kind = data_row89("kind")
                ' ppr is read right after Sppr, which receives the current index and the last
                ' index. The progress bar therefore follows the deletion loop over the saved rows.
                Sppr(ty, kk89)
                ProgressBar1.Value = ppr
                ' Each saved line clears its own material table for all three kinds. The 4 branch
                ' also clears the table of every component that drarador009 lists under taa01. The
                ' 5 branch also clears the account named in the line's kind field.
                If row_math = "1" Or row_math = 6 Then

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                ElseIf row_math = 4 Then
                    query3 = ("select * from drarador009 where taa01 = @taa01")
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material") & "")

                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    ' kk3 is -1 when drarador009 lists no component under this material. The inner
                    ' loop then does not run, and only the parent's own material table is cleared
                    ' below.
                    For yt As Integer = "0" To kk3
                        data_row3 = data_set3.Tables(0).Rows(yt)
                        ' Component table names come from taa05 through Get_t with argument 2. The
                        ' posting phase uses the same argument, so the component table cleared
                        ' here is the one written to later.
                        material1 = data_row3("taa05")
                        material1 = Get_t(material1, 2)

                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                    Next

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                Else
                    If row_math = 5 Then
                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                        kind = Modify_table(data_row89("kind"))
                        kind = Modify_table(kind)
                        kind = Modify_table(kind)
                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                    End If
                End If
                ' This deletion pairs with the Insert_record3 at 804. Both use the "sales" tag in
                ' taa07, with the bill number and branch as keys.
                Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
            Next
            ' The header accounts are cleared once, after all lines, for all three kinds.
            Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)
            Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)
            Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            If ACC_VAT <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If ACC_VAT11 <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If bas01 <> "" Then
                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            If bas03 <> "" Then
                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            ' For daily, daily7 carries the kind and daily8 the bill number, the reverse of the
            ' account-table calls. Each kind is cleared twice: once for branch gro1 and once for
            ' an empty branch, so rows stored either way are removed.
            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", gro1)


            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", "")

            ' acc3, tran1, acc4 and acc2 are cleared without the empty check that guards bas01,
            ' bas03 and bast.
            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            If bast <> "" Then
                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            ' The payment account is cleared only for i2 and i18. i1 rows under t_payment are not
            ' removed here.
            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            ' bill2 rows are removed for the kinds "", i1, i2 and i18 only after every table named
            ' in them has been cleared. The values still needed afterwards come from data_set89,
            ' which was already filled, so data_row89 stays readable at 404.
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", gro1)
            ' bill2 keeps the kind in bill16 and the branch in bill40, and its bill number goes
            ' through Modify_num as in the lookup. The account-table and daily deletions pass
            ' now_number_bill unchanged.
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", gro1)


            ' bill144 and bill145 name optional accounts. Empty values are skipped.
            If data_row89("bill144") <> "" Then
                ' bill144 and bill145 are read from data_row89, which the deletion loop left on
                ' the last saved row. tbba_05 is rebuilt before each set of three calls.
                tbba_05 = Modify_table(data_row89("bill144"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If data_row89("bill145") <> "" Then
                tbba_05 = Modify_table(data_row89("bill145"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If

            ' From here on, target accounts come from the current form values and not from the
            ' saved row. An edit can therefore post to accounts other than the ones just cleared.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            ' paypay is built from d_payment, the same default the payment-account fallback used
            ' in the deletion phase. It receives the remainder postings in the split-payment
            ' branches of i2 and i18.
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)
            ' name1 is the table form of the customer typed in TextBox2. The credit-sale branches
            ' post ledger rows to it, while the daily rows name the customer by the plain TextBox2
            ' text or through mtpx.
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' An empty ComboBox7 is set to m_sel before use. ComboBox7.Text is also written into
            ' bill2 and receives the credit at 1084 and 1087.
            If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
            ' m_count1 comes from ComboBox7 and receives the sales credit for every grid row of
            ' math 1, 4 and 6.
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            ' m_count4 comes from mtgh4 and receives the cost debit only in the delivery-order
            ' branch of the grid loop.
            m_count4 = Modify_table(mtgh4)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)
            ' m_count2 comes from ComboBox8 and receives the discount debit when Label2 is not
            ' "0". Unlike ComboBox7, ComboBox9 and ComboBox10, ComboBox8 gets no default value
            ' here.
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            ' Empty freight combo boxes get m_tran_s and selbox, so the freight entries at
            ' 1092-1095 always name an account.
            If ComboBox9.Text = "" Then ComboBox9.Text = m_tran_s
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)
            If ComboBox10.Text = "" Then ComboBox10.Text = selbox
            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            ' m_count11 comes from bas41 and receives the per-row tq5 amount when that amount is
            ' positive. bas41 is also the fallback for bas03 in the deletion phase.
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            Lap_datagridveiw1()

            dis = "0"
            ' TextBox6 is written into the bill2 rows for math 1, 4, 5 and 6, so an empty box is
            ' stored as "0" rather than blank.
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"

            End If

            ' desc later becomes tq3, the discount amount, by multiplying it by TextBox1. An empty
            ' Label2 is replaced with "0" because multiplying an empty string would throw.
            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If

            ' tran becomes tq4, the freight amount, in the same way. The sign of TextBox8 was
            ' already handled at the start, so tran is either a non-negative number, "0", or text
            ' from TextBox8.
            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                ' drawer runs only for the two cash labels of ComboBox1, and it runs before defaa
                ' and defaa1 are chosen for the bill2 rows.
                drawer()


            End If
            ' defaa and defaa1 are written into every bill2 row. For a ComboBox1 value not tested
            ' here, they keep whatever they held before.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                ' A negative Label92 marks an unpaid remainder. Label91, rounded with countn, is
                ' stored as defaa, with defaa1 = "1".
                If Val(Label92.Text) < 0 Then
                    defaa = Label91.Text
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                Else
                    defaa = "0"
                    defaa1 = "0"
                End If
            ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                defaa = "0"
                defaa1 = "0"
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                ' For cash, depk = "1" stores the amount from TextBox16, and depk = "0" stores
                ' zero. Any other depk leaves defaa unchanged.
                If depk = "0" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = "1" Then
                    ' TextBox16 holds the amount paid now. The same text is multiplied by TextBox1
                    ' later to form the paid part in the i2 split-payment branch.
                    defaa = TextBox16.Text.Trim
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                End If

            End If

            ' gold_mmed1 is a form-level value and is reset here. Without the reset, a second call
            ' would add to the previous total.
            Dim gold_net As Decimal = 0
            gold_mmed1 = 0
            ' cr11 is taken as the last grid index to process. i is used again after the label for
            ' the libraa19 row and Up_date_mat, so those calls act on the same grid row as the
            ' posting block.
            For i = "0" To cr11
                ' raes is "1" only for grid row 0 and goes into each bill2 row.
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' A row counts as empty when Column2 is blank or when reading Column1 or Column2
                ' throws, for example on a Nothing value. Such rows are not posted.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value.ToString


                    n_1 = (DataGridView1.Rows(i).Cells("Column2").Value)

                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                ' Everything from here to the label runs only for rows with a value in Column2.
                ' The libraa19 insert and Up_date_mat after the label run for every row in the
                ' range.
                If pio <> "1" Then
                Sppr(i, cr11)
                ProgressBar1.Value = ppr
                ' Column1 is matched against mnumber, trem10 and trem11, so any of the three
                ' identifiers finds the material. A value that equals fields of different
                ' materials returns several rows and fails the single-match test below.
                query3 = ("select * from treetable1 where mnumber = @mat or trem10 = @mat or trem11 = @mat")
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", DataGridView1.Rows(i).Cells("Column1").Value & "")

                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' Only an exact single match loads the material fields. With no match or several,
                ' math, kind1, un1, un2, UNI1-UNI3 and code_acc_mat_ba keep the values from the
                ' previous grid row, and this row is posted with them.
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' mchek selects the posting path for the row. 1 and 6 post a plain item, 4
                    ' posts an item built from drarador009 components, and 5 credits the trem9
                    ' account. Any other value writes no bill2 or material row, but the tq amounts
                    ' are still computed.
                    math = data_row3("mchek")
                    kind1 = data_row3("mcom")
                    ' name3 is the description written into the material and account rows. It
                    ' joins TextBox3 with the material's mcom, and like math it keeps the previous
                    ' row's text when the lookup is not a single match.
                    name3 = TextBox3.Text.Trim() & " " & data_row3("mcom")
                    un1 = data_row3("sub1")
                    un2 = data_row3("sub2")
                    UNI1 = data_row3("unite1")
                    UNI2 = data_row3("unite2")
                    UNI3 = data_row3("unite3")
                    ' Both code_acc_mat_ba and code_acc_mat_sa take trem9. For math 5 the first
                    ' becomes a table name for the revenue credit, and the second is written as
                    ' plain text into the matching daily row.
                    code_acc_mat_ba = data_row3("trem9")
                    code_acc_mat_sa = data_row3("trem9")
                End If
                ' name2 is the material table for this grid row, made by Get_t with argument 1 on
                ' Column1. The plain-item, math 4 parent and math 5 rows are written to this
                ' table.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                ' t is the cost for the first unit, and each branch scales it by the factor of the
                ' row's unit. Example: Column4 equals UNI2, un1 = 12, t = 2.5, Column7 = 40,
                ' Column3 = 3, Column14 = 1. Then t2 = (3+1)*12 = 48, t4 = 40/12 = 3.3333, t5 =
                ' 30, prof = (40-30)*3 = 30 and per1 = 10*100/40 = 25.
                t = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                ' When Column4 matches none of UNI1, UNI2 or UNI3, no branch runs. t2, t4, t5,
                ' prof and per1 then keep the previous row's values, and those values are written
                ' for this row.
                If DataGridView1.Rows(i).Cells("Column4").Value = UNI1 Then

                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    ' t44 keeps the price of the sold unit from Column7 unchanged, while t4
                    ' converts it to first-unit terms. The margin tpr1 compares t44 with t5, and
                    ' both are expressed in the sold unit.
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * 1
                    ' gold_mmed1 adds t5, the cost for one unit, without multiplying by Column3.
                    ' The total written to bill125 at 812 is therefore a sum of unit costs, not of
                    ' row costs.
                    gold_mmed1 = gold_mmed1 + t5
                    ' prof multiplies by Column3 alone, while t2 adds Column14 to the quantity.
                    ' Example: Column3 = 3, Column14 = 2, t44 = 40 and t5 = 30 give prof = 30,
                    ' while t2 counts 5 units times the unit factor.
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    ' gold_net and gold_mmed1 grow row by row, and their current values go into
                    ' each bill2 row as it is written. The row for the second grid line therefore
                    ' holds the total of the first two lines until the later update sets every row
                    ' to the final totals.
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    ' These checks keep per1 defined in three cases. Zero cost gives 100. Zero
                    ' margin gives 0. A zero price gives 0 instead of dividing by zero.
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If

                        End If
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI2 Then
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un1
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un1
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un1
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If

                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI3 Then
                    ' The third unit scales directly by un2, taken from sub2. Example: t = 2.5 and
                    ' un2 = 144 give t5 = 360. A price of 400 in Column7 then gives t4 = 2.7778
                    ' before rounding.
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un2
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un2
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un2
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If
                End If
                ' Formatting a number with a format string and reading it back with CDbl rounds it
                ' to that format's decimals. With "N2" at 632, 33.3333 becomes "33.33" and then
                ' 33.33.
                t4 = CDbl(t4.ToString(counts4))
                prof = CDbl(prof.ToString(counts4))

                ' gold_net is rounded on its running total after every row, not once at the end.
                ' Each row's rounding therefore carries into the next row.
                gold_net = CDbl(gold_net.ToString(counts4))
                ' per1 always keeps two decimals through the fixed "N2" format, whatever counts4
                ' holds. It is written into the material rows but not into bill2, where that
                ' position receives "0".
                per1 = CDbl(per1.ToString("N2"))

                ' total5 subtracts t2 from total4. total4 is not set in this method.
                total5 = total4 - t2

                ' When no radio button is checked, d2 keeps its previous value.
                If RadioButton1.Checked = True Then
                    ' d2 records which of the three radio buttons is checked, as 0, 1 or 2. It is
                    ' stored in each bill2 and parent material row, while component rows store "0"
                    ' in that place.
                    d2 = "0"
                ElseIf RadioButton3.Checked = True Then
                    d2 = "1"
                ElseIf RadioButton4.Checked = True Then
                    d2 = 2
                End If
                ' dis is the per-unit gap between Column7 and Column9, times the quantity.
                ' Example: 40 - 36 = 4 per unit, and with Column3 = 3, dis = 12 and total4x = 4.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = CDbl(dis.ToString(counts4))
                total4x = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)
                total4x = CDbl(total4x.ToString(counts4))
                ' A bill2 row is always written. The material-table row is written only when
                ' Delivery_inv equals the tested value. For math 6 each drarador43 row with this
                ' material in taa03 is also copied to drarador31.
                If math = "1" Or math = 6 Then

                    ' Each bill2 row repeats the header values (payment, card, account and total
                    ' fields) next to this row's grid cells. Any bill2 row therefore carries the
                    ' invoice header, and the bill number is stored in its Modify_num form, which
                    ' the lookups and deletions expect.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, DataGridView1.Rows(i).Cells("Column28").Value, "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then

                        ' The material row receives per1, the first-unit price t4 and the unit
                        ' cost t. Column3 and Column4 still give the quantity and the unit as
                        ' sold.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        If math = 6 Then

                            ' drarador43 rows are matched on taa03 against this row's Column1.
                            ' When kk16 is -1 the loop copies nothing.
                            strsql16 = ("select * from drarador43 where taa03 = @taa03")
                            data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")
                            data_set16 = New DataSet
                            data_adapter16.Fill(data_set16)
                            kk16 = data_set16.Tables(0).Rows.Count - 1
                            For yt As Integer = "0" To kk16
                                data_row16 = data_set16.Tables(0).Rows(yt)

                                ' Each copied row keeps taa01 to taa07 from drarador43 and adds
                                ' the bill's order, date, kinds and number, the row's Column11 and
                                ' Column18, and Delivery_inv in two positions.
                                Insert_record003("drarador31", old_orderz, datese, KIND_A, KIND_E, now_number_bill, DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE, data_row16("taa01"), data_row16("taa02"), data_row16("taa03"), data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"), DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Next
                        End If
                    End If


                ElseIf math = 4 Then

                    ' These rows use component quantities: the row quantity times taa06, scaled by
                    ' the unit factor of the component. Example: mk1 = 2, m_uni equals UNII2, un11
                    ' = 6, so uniq1 = 12. With t2 = 48 that gives t6x = 576, and with Column3 = 3
                    ' it gives t7x = 36. With mmm1 = 0.5, mmm2 = 3 and t5x = 0.5*36 = 18.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc2, per_bank3, "", "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then
                        ' Unlike the plain-item row, the math 4 parent row passes t2 in two
                        ' adjacent positions, "0" where total5 goes, and ComboBox2 where the plain
                        ' row passes Column11.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")


                        ' Components are looked up here by taa03, while the deletions at 271 look
                        ' them up by taa01.
                        query3 = ("select * from drarador009 where taa03 = @taa03")

                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")

                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For yt As Integer = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(yt)
                            code_mat = data_row3("taa05")
                            ' mk1, from taa06, is multiplied by the parent quantity to get the
                            ' component quantity. m_uni, from taa07, selects which of the
                            ' component's three units that quantity is counted in.
                            mk1 = data_row3("taa06")
                            ' m_uni is compared with UNII1, UNII2 and UNII3, which come from a
                            ' separate treetable1 lookup for the component and not from the
                            ' parent's UNI fields.
                            m_uni = data_row3("taa07")


                            ' The component is found by name through mname, while the parent row
                            ' was found by its identifier fields. A component whose name matches
                            ' no row, or several rows, keeps the unit fields of the component
                            ' before it.
                            strsql14 = ("select * from treetable1 where mname = @mname")
                            data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", code_mat & "")
                            data_set14 = New DataSet
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1
                            ' As at 541, the component's unit fields load only on exactly one
                            ' match by mname. Otherwise un11, un21 and UNII1-UNII3 keep the
                            ' previous component's values.
                            If kk14 = "0" Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)
                                un11 = data_row14("sub1")
                                un21 = data_row14("sub2")
                                UNII1 = data_row14("unite1")
                                UNII2 = data_row14("unite2")
                                UNII3 = data_row14("unite3")
                            End If


                            ' t2x is the component quantity in the m_uni unit. Example: mk1 = 2
                            ' and Column3 = 3 give t2x = 6, which the component row stores as its
                            ' quantity.
                            t2x = mk1 * DataGridView1.Rows(i).Cells("Column3").Value
                            ' The component cost comes from get_mmed on taa04, while its table
                            ' name comes from taa05 and its row name from taa02.
                            mmm1 = get_mmed(data_row3("taa04"), datese, 2)

                            ' When m_uni matches none of the three units, uniq1, mmm2, t4x, t6x,
                            ' t7x and t10x keep the previous component's values, and Insert_record
                            ' writes them for this component.
                            If m_uni = UNII1 Then
                                uniq1 = mk1 * 1
                                mmm2 = mmm1 * 1
                                ' t4x is set only inside this component loop. Rows of any other
                                ' math therefore use at 749 and 754 the t4x left by the last
                                ' component processed earlier. Before any component it is 0,
                                ' because it is a local Decimal.
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1

                            ElseIf m_uni = UNII2 Then
                                uniq1 = mk1 * un11
                                mmm2 = mmm1 * un11
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            ElseIf m_uni = UNII3 Then
                                uniq1 = mk1 * un21
                                mmm2 = mmm1 * un21
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            End If

                            ' Get_t with argument 2 on taa05 matches the deletion phase, so the
                            ' table cleared there for this component is the one written to here.
                            code_mat = Get_t(code_mat, 2)
                            t5x = mmm1 * t7x
                            ' The component row stores t2x as its quantity, m_uni as its unit,
                            ' mmm1 as both price and cost, and t6x and t10x in the positions where
                            ' parent rows pass t2 and Column14. The discount and profit positions
                            ' get zeros, and taa02 takes the place where parent rows pass Column1.
                            Insert_record(code_mat, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "0", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, t10x, mmm1, "0", "0", "", "0", "0", "0", "0", "0", "0", "0", t6x, "0", mmm2, ComboBox2.Text, dis, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmm1, TextBox3.Text, TextBox7.Text, "", "0", t5x, "0", ToolStripComboBox4.Text, ComboBox2.Text, t2x, m_uni, user_name, DomainUpDown1.Text, "0", "0", mmm1, mmm1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        Next
                    End If
                ElseIf math = 5 Then
                    ' For math 5 the material-table row is written whatever the value of
                    ' Delivery_inv.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")

                    ' Like the math 4 parent, the math 5 material row passes t2 in two adjacent
                    ' positions. It still passes total5 and Column11, as the plain-item row does.
                    Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                End If

                ' When ComboBox3 equals bas42, the amount stays as it is and tq1 is 0. Otherwise
                ' tq is multiplied by the TextBox1 factor and tq1 keeps the unconverted amount.
                ' Example: Column3 = 3, Column7 = 40 and factor 1.5 give tq = 180 and tq1 = 120.
                If bas42 = ComboBox3.Text Then
                    ' tq uses the Column7 price, before the Column9 gap that dis measures, so the
                    ' sales credit is the gross amount of the row.
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq1 = "0"
                    ' tq5 here is a per-row value and is replaced on every row. After the loop it
                    ' is reassigned from Label22 for the comparison with tq11.
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                    tq6 = "0"
                Else
                    ' TextBox1.Text is multiplied as text. An empty or non-numeric value throws
                    ' here, and the method ends in the Catch with the earlier deletions already
                    ' done.
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                    tq1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x * TextBox1.Text.Trim
                    tq6 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                End If
                ' Every amount that goes to an account table is rounded with countn, while the
                ' per-row profit and price figures use counts4.
                tq = CDbl(tq.ToString(countn))
                tq1 = CDbl(tq1.ToString(countn))
                tq5 = CDbl(tq5.ToString(countn))
                tq6 = CDbl(tq6.ToString(countn))

                ' Sales of math 1, 4 and 6 go to m_count1. The Column14 amount, valued at t4x,
                ' goes to m_count11 only when it is positive.
                If math = "1" Or math = 4 Or math = 6 Then

                    If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
                    ' m_count1 gets tq in the third argument, the credit side, with tq1 as the
                    ' unconverted amount and C_mklfa as the marker. Debit postings in this method
                    ' put the amount in the second argument and pass d_mklfa instead.
                    Insert_record1(m_count1, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    If tq5 > 0 Then

                        Insert_record1(m_count11, "0", tq5, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq6, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    End If
                ElseIf math = 5 Then

                    ' The message does not stop the posting. The calls below still run with the
                    ' empty code_acc_mat_ba and code_acc_mat_sa.
                    If code_acc_mat_ba = "" Then
                        MsgBox("لا يوجد ربط للمادة مع حساب ايراد للمادة الخدمية في دليل المواد " & DataGridView1.Rows(i).Cells("Column1").Value, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    ' The math 5 revenue is credited to the trem9 account in its table form, and
                    ' the matching daily row credits the untransformed trem9 text.
                    Insert_record1(code_acc_mat_ba, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq, code_acc_mat_sa, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    tq11 = tq11 + tq
                End If
                If Delivery_inv = "أمر تسليم" Then
                    If math = "1" Or math = 4 Or math = 6 Then

                        If bas42 = ComboBox3.Text Then
                            ' mmed4 is not set in this method, so every row of the delivery-order
                            ' branch prices its quantity with the same mmed4. tq1 keeps the
                            ' unconverted cost when ComboBox3 differs from bas42.
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                            tq1 = "0"

                        Else
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                            tq1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                        End If


                        ' The cost is Column3 times mmed4, converted by the same ComboBox3/bas42
                        ' rule as at 746.
                        Insert_record1(m_count4, tq, "0", name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    End If
                End If
            End If
55:
                ' When bas166 is "1", every grid row in the range, including rows skipped as
                ' empty, gets a libraa19 row with -1, the sales tag, the bill number and Column56.
                If bas166 = "1" Then

                    Insert_record3("libraa19", now_number_bill, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")

                End If

                ' This call runs for every grid row, including rows skipped through pio.
                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)


            Next
            ' The profit and cost totals are written to every bill2 row with this bill number,
            ' without a branch condition.
            Update_record10("bill2", "gprof", gold_net, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(now_number_bill))
            ' tq2 is the invoice total from TextBox17 times the TextBox1 factor. Example: a total
            ' of 2000 at factor 1.5 gives tq2 = 3000, which the customer and payment branches
            ' below post.
            tq2 = TextBox17.Text.Trim * TextBox1.Text.Trim
            ' tq3, the discount posted further down, is desc times the factor, so Label2 = 50 at
            ' factor 1.5 gives 75.
            tq3 = desc * TextBox1.Text.Trim
            ' tq4, the freight posted further down, is tran times the factor. A negative TextBox8
            ' was reset to "0" at the start, so tq4 is not negative when tran is numeric.
            tq4 = tran * TextBox1.Text.Trim
            ' tq5 now takes Label22 times the factor and replaces the last per-row value. This
            ' header amount is the one compared with tq11 for the ComboBox7 credit.
            tq5 = Label22.Text.Trim * TextBox1.Text.Trim
            ' For i18, mtpx is not set here and keeps its earlier value.
            If KIND_R = "i1" Then
                ' mtpx is the account text named in the first daily debit of each customer branch.
                ' For i1 it is always the TextBox2 customer, even when TextBox2 is empty.
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i2" Then

                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If
            ElseIf KIND_R = "i18" Then

            End If
            ' On credit, the customer account is debited with the total, and a daily row is
            ' written.
            If KIND_R = "i1" Then

                Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                ' The ledger row above went to name1, the table form of the customer, while this
                ' daily row names the customer through mtpx as text.
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                ' The customer is debited and then credited with the same tq2, so its balance nets
                ' to zero, while box1 takes the debit.
                Insert_record1(name1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(name1, "0", tq2, TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")


                Insert_record9("daily", tq2, "0", ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq2, TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                ' In this branch mtpx equals TextBox2, so the customer appears in two daily rows
                ' for tq2, one credit and one debit, beside the ComboBox4 debit.
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = "0" Then

                ' Without a customer and with depk = "0", only box1 is debited.
                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                ' With TextBox2 empty, mtpx holds ComboBox4, so the daily debit names the same box
                ' whose table form, box1, received the ledger debit.
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "1" Then

                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                ' tq2 is recomputed from TextBox16, so the paid part of a split payment uses the
                ' TextBox16 amount and not the invoice total. The remainder in Label102 goes to
                ' paypay.
                tq2 = TextBox16.Text.Trim * TextBox1.Text.Trim

                ' The box1 debit and the paypay row both pass "z" in the fourteenth argument,
                ' where most other postings in this method pass "0". The paid amount in CDbl form
                ' is carried alongside tq2.
                Insert_record1(box1, tq2, "0", TextBox2.Text.Trim, declL1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "z", d_mklfa, CDbl(TextBox16.Text.Trim), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record1(paypay, CDbl(Label102.Text.Trim), "0", user_name, declL2, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", System.Math.Abs(Val(Label102.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" And depk = "0" Then


                ' Each card amount and the cash amount in TextBox29 is converted by the TextBox1
                ' factor. Amounts of zero skip their block.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                ' cus_card1 and cus_card2 label the first card's postings with the TextBox9 value
                ' in parentheses. cus_card1 is rebuilt from TextBox24 and TextBox26 for the second
                ' and third cards.
                cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                ' When a customer is named, name1 and daily each get a debit and a credit of tq2
                ' for that customer, so the customer balance is unchanged while the card and cash
                ' postings below carry the payment.
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tq2, "0", TextBox2.Text.Trim, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    Insert_record1(name1, "0", tq2, TextBox2.Text.Trim, name31, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq2, TextBox2.Text.Trim, name31, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If



                If tqm22 <> 0 Then
                    ' The card amount is debited to bank1_acc in the ledger, and the daily debit
                    ' names card_acc1 as text. ComboBox7 is passed as the opposite account.
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' The commission is the card amount times per_bank1, capped at Top_acc1 when
                    ' Top_acc1 is positive. Example: tqm22 = 5000, Top_acc1 = 2000, per_bank1 =
                    ' 0.02 give 40; without the cap it would be 100.
                    If per_bank1 > 0 Then

                        If Top_acc1 > 0 Then

                            If tqm22 >= Top_acc1 Then
                                per_ss = Top_acc1 * per_bank1
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm22 * per_bank1
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm22 * per_bank1
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    ' Format returned text, and this multiplication turns per_ss back into a
                    ' number. Example: TextBox22 = 1000 and factor 1.5 give tqm22 = 1500, then
                    ' 1500*0.02 = 30, then 30*1.5 = 45.
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        ' A positive commission makes four postings. bank1_acc is credited and
                        ' bank1_Commission debited in the ledger, and daily gets a per_acc1 debit
                        ' and a card_acc1 credit of the same per_ss.
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then


                    ' The second and third cards rebuild cus_card1 from the same template the
                    ' first card used for cus_card2, so the card amount and its commission share
                    ' one description.
                    cus_card1 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        If Top_acc2 > 0 Then

                            If tqm25 >= Top_acc2 Then
                                per_ss = Top_acc2 * per_bank2
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm25 * per_bank2
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm25 * per_bank2
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then

                    cus_card1 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then


                        If Top_acc3 > 0 Then

                            If tqm27 >= Top_acc3 Then
                                per_ss = Top_acc3 * per_bank3
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm27 * per_bank3
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm27 * per_bank3
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then

                    ' The cash part of the payment is debited to box1, built from ComboBox4, while
                    ' its daily row names ComboBox18. cus_card1 takes the ComboBox18 text as the
                    ' description.
                    cus_card1 = ComboBox18.Text
                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If


            ElseIf KIND_R = "i18" And depk = "1" Then
                ' This split-payment branch posts no customer rows for TextBox2. The card and cash
                ' advances are posted first, and the unpaid remainder goes to paypay at the end of
                ' the branch.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                If tqm22 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox9.Text.Trim & ")"
                    ' Each card advance gets the same ledger and daily debits as in the full-card
                    ' branch. Only the descriptions differ, and they are built from the fixed
                    ' split-payment texts and the card's own box.
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' In the split-payment branch the commission has no Top_acc cap and is always
                    ' the card amount times the rate, before the TextBox1 multiplication.
                    If per_bank1 > 0 Then

                        per_ss = tqm22 * per_bank1
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        per_ss = tqm25 * per_bank2
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then

                        per_ss = tqm27 * per_bank3
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then


                    ' The cash advance is debited to box1 with the fixed cus_card3 description,
                    ' and its daily row names ComboBox18 as in the full-card branch.
                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
                ' The remainder is posted whether or not any card or cash amount above was
                ' non-zero. Abs makes the amount positive, so a negative Label92 posts as a debit
                ' of the same size.
                Insert_record1(paypay, System.Math.Abs(Val(Label92.Text)), "0", user_name, cus_card4, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                ' The daily row names d_payment as text, the account from which paypay was built.
                ' The amount is the absolute value of Label92, as in the ledger row above it.
                Insert_record9("daily", System.Math.Abs(Val(Label92.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' The discount posting runs only when Label2 is not exactly "0". Text such as "0.00"
            ' still posts a zero amount.
            If Label2.Text <> "0" Then
                ' The discount tq3 is debited to m_count2, the table form of ComboBox8, and the
                ' daily row names ComboBox8 as text. tq3 is passed again as the converted amount.
                Insert_record1(m_count2, tq3, "0", TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq3, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq3, "0", ComboBox8.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If
            ' Any difference between the header amount tq5 and the services total tq11 is credited
            ' to ComboBox7. Example: tq5 = 300 and tq11 = 120 give 180. With tq11 = 0 the whole
            ' 300 is credited. A negative tq11 posts nothing.
            If tq11 <> tq5 Then
                If tq11 > 0 Then
                    Insert_record9("daily", "0", tq5 - tq11, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                ElseIf tq11 = 0 Then
                    Insert_record9("daily", "0", tq5, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' Freight moves between the m_count3 account and box3 in both tables, and runs only
            ' when TextBox8 is not exactly "0".
            If TextBox8.Text.Trim <> "0" Then
                ' The test is on the text, so an empty TextBox8 enters this block and posts tq4 of
                ' 0, because tran became "0". A negative TextBox8 was already set to "0" and skips
                ' it.
                Insert_record1(m_count3, tq4, "0", ComboBox9.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box3, "0", tq4, ComboBox10.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq4, "0", ComboBox9.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq4, ComboBox10.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' Example: gold_net 500, Label2 50 and TextBox8 20 give net1 = 430. With a total of
            ' 2000 in TextBox17, per = 21.5.
            net1 = gold_net - Label2.Text - TextBox8.Text.Trim
            ' A zero total gives per = 0 instead of a division by zero. An empty or non-numeric
            ' TextBox17 throws in CDbl before the test, and the remaining postings below do not
            ' run. per is then rounded to two decimals.
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = CDbl(per.ToString("N2"))

            ' With per_dou = 1, Label69 times the TextBox1 factor is moved from per_accc1 to
            ' per_accc2 in both tables.
            If per_dou = 1 Then
                ' per_accc1 and per_accc2 become table names only for the two ledger rows. The
                ' daily rows and the opposite-account arguments use the raw names.
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)

                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)

                Dim counts As Decimal
                ' counts is Label69 times the factor. Example: Label69 = 25 at factor 1.5 gives
                ' 37.5, which is debited to per_accc1x and credited to per_accc2x in the ledger
                ' and in daily.
                counts = Label69.Text.Trim * TextBox1.Text.Trim
                Insert_record1(per_accc1x, counts, "0", per_accc2, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", counts, "0", per_accc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(per_accc2x, "0", counts, per_accc1, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", counts, per_accc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' Exit Sub inside the Try still runs the Finally, so the panel and the grid are
            ' restored on success as well as on error.
            Exit Sub

        Catch ex As Exception
            ' Any exception ends the whole edit with a message. Deletions and postings made before
            ' it are not reversed in this method.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2567")
        Finally
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End Try


    End Sub
End Class
