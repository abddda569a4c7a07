' Rewrites a saved output invoice after it has been edited. upd reads the bill's order reference
' from history and loads the bill's stored line rows. It then runs the Delet_record90 and
' delet_record89 calls keyed by the bill number and writes each non-empty grid row back as a line
' row, a material row and a stock update. Last, it posts the invoice amount from Label3 to two
' accounts, each paired with a daily row. insert_record1 is the positional 33-value insert used
' for those account postings. Both methods rely on form and module state such as uc82,
' now_number_bill, old_orderz, CSUD and DataGridView1.
Imports System.Data.SqlClient

Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    Public Sub upd()
        Try
            If uc82 = 1 Then
                Dim dt4 As New DataSet
                Dim ot, find9, find10 As String
                Dim total5, prof89, tt, sub1, sub_2, prof_aa, aaaa23, ddd6, per44, mmed, total6 As Decimal
                Dim ckaa4, ckaa5, ckaa6, name_bar, name6, aaaaaa As String
                Dim m9 As Integer
                Dim value_msg As String = "فاتورة اخراج"
                ' The update is logged through Insert_record_user before any lookup, so the log
                ' entry is written even if a later step throws.
                Call Module1.Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), Module1.user_name, "تعديل", "Update", _
                                      "فاتورة اخراج", "Output invoice", reselw, rsbar, now_number_bill, Module1.Drarador_PC_Name, Module1.Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
                ' The LIKE pattern matches any history name that contains the output-invoice text,
                ' and the number must equal the bill number. Only the last matching row's bar is
                ' kept.
                find10 = "select * from history where name like '%' + @name + '%' and number = @number"
                Dim da10 As New SqlDataAdapter(find10, CSUD)
                da10.SelectCommand.Parameters.AddWithValue("@name", value_msg)
                da10.SelectCommand.Parameters.AddWithValue("@number", CStr(now_number_bill))
                dt4 = New DataSet
                da10.Fill(dt4)
                Dim idx10 As Integer = dt4.Tables(0).Rows.Count - 1
                ' When history has no match, old_orderz is not assigned here and keeps whatever
                ' value it held before this call.
                If idx10 >= 0 Then
                    Dim dr2 As DataRow = dt4.Tables(0).Rows(idx10)
                    old_orderz = dr2("bar")
                End If
                ' Stored lines are read only when both the Modify_num form of the bill number and
                ' old_orderz match. The & "" turns a Nothing value into an empty string before it
                ' is bound.
                strSQL89 = "select * from drarador39 where taa01 = @taa01 and taa35 = @taa35"
                data_adapter89 = New SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa35", old_orderz & "")
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                ' With no stored line rows, none of the delete or rewrite steps below run, so the
                ' edited grid is not written at all.
                If kk89 >= 0 Then
                    data_row89 = data_set89.Tables(0).Rows(kk89)
                    ' The table name stored in taa38 of the last stored row goes through
                    ' Modify_table three times before use. taa39 below is handled the same way, so
                    ' both names and taa29 come from that one row.
                    ot = Modify_table(data_row89("taa38"))
                    ot = Modify_table(ot)
                    ot = Modify_table(ot)
                    Call Delet_record90(ot, "bnumber", now_number_bill, "acunt7", "i26", "acunt11", data_row89("taa29")) ' acounts4 
                    find9 = Modify_table(data_row89("taa39"))
                    find9 = Modify_table(find9)
                    find9 = Modify_table(find9)
                    Call Delet_record90(find9, "bnumber", now_number_bill, "acunt7", "i26", "acunt11", data_row89("taa29")) ' acounts5
                    ' Grid row ty is read for each old line that the grid still has. Past the
                    ' grid's last row, an empty code is looked up instead.
                    For ty = 0 To kk89
                        data_row89 = data_set89.Tables(0).Rows(ty)
                        query3 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", "" & If(ty < DataGridView1.Rows.Count, DataGridView1.Rows(ty).Cells("Column1").Value, ""))
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' name_bar is set only when exactly one item matches. With no match or
                        ' with several, it keeps the value from the previous pass.
                        If kk3 = 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            name_bar = data_row3("mcom")
                        End If
                        name6 = Get_t(data_row89("taa02"), 3)
                        ' ppr is read right after Sppr(ty, kk89) and is the value the progress bar
                        ' shows for this pass.
                        Call Sppr(ty, kk89)
                        ProgressBar1.Value = ppr
                        ' name6 is taken from each stored row's taa02 through Get_t, so every old
                        ' line's own table is passed to delet_record89 with the bill number.
                        Call delet_record89(name6, "bnumber", now_number_bill, "mat11", "i26") ' material bill 
                    Next
                    ' After the loop, data_row89 is again row kk89, the same last row used for
                    ' taa29 before the loop.
                    Call Delet_record90("daily", "daily8", now_number_bill, "daily7", "i26", "daily10", data_row89("taa29")) ' copady acount 
                    Call delet_record89("daily", "daily8", now_number_bill, "daily7", "i26") ' copady acount 
                    ' Every Delet_record90 and delet_record89 call for this bill runs before the
                    ' loop below starts inserting rows for it.
                    Call delet_record89("drarador39", "taa01", Modify_num(now_number_bill), "taa36", "i26") ' bill material 
                    ' Rows 0 to cr11 are walked. A row whose Column1 code is empty jumps to 7895
                    ' and gets no line row, no material row and no stock update.
                    For d = 0 To cr11
                        mat_code = DataGridView1.Rows(d).Cells("Column1").Value
                        If mat_code = "" Then GoTo 7895
                        query3 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@code", mat_code)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' The unit factors and names are taken from the last matching row. With no
                        ' match they are cleared, so the previous row's values are not reused.
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            m9 = data_row3("mchek")
                            name_bar = data_row3("mcom")
                            sub1 = data_row3("sub1")
                            sub_2 = data_row3("sub2")
                            ckaa4 = data_row3("unite1")
                            ckaa5 = data_row3("unite2")
                            sub2 = data_row3("sub1")
                            ckaa6 = data_row3("unite3")
                            sub3 = data_row3("sub2")
                            aaaaaa = data_row3("trem9")
                            uprice = Val(data_row3("trem35"))
                        Else
                            m9 = 0
                            name_bar = ""
                            sub1 = 0
                            sub_2 = 0
                            ckaa4 = ""
                            ckaa5 = ""
                            sub2 = 0
                            ckaa6 = ""
                            sub3 = 0
                            aaaaaa = ""
                            uprice = 0
                            ' The no-match branch also zeroes total5, tt, per44 and ddd6. A row
                            ' whose unit matches none of the three then writes zeros instead of
                            ' the previous row's figures.
                            total5 = 0
                            tt = 0
                            per44 = 0
                            ddd6 = 0
                        End If
                        Call Sppr(d, cr11)
                        ProgressBar1.Value = ppr
                        name2 = Get_t(DataGridView1.Rows(d).Cells("Column1").Value, 1)
                        mmed = get_mmed(DataGridView1.Rows(d).Cells("Column1").Value, datese, 2)
                        ' The unit in Column4 picks the factor. For the first unit it is 1, so 6
                        ' units give total5 = 6 and ddd6 = mmed. If Column4 matches none of the
                        ' three units, total5, tt, per44 and ddd6 keep the values they already
                        ' had.
                        If DataGridView1.Rows(d).Cells("Column4").Value = ckaa4 Then
                            total5 = Val(DataGridView1.Rows(d).Cells("Column3").Value) * 1
                            tt = mmed
                            per44 = mmed / 1
                            ddd6 = mmed * 1
                            prof = 0
                            prof_aa = 0
                            prof89 = 0
                            per1 = 0
                        ElseIf DataGridView1.Rows(d).Cells("Column4").Value = ckaa5 Then
                            total5 = Val(DataGridView1.Rows(d).Cells("Column3").Value) * sub1
                            tt = mmed
                            per44 = DataGridView1.Rows(d).Cells("Column3").Value / sub1
                            ddd6 = mmed * sub1
                            prof = (per44 - ddd6) * DataGridView1.Rows(d).Cells("Column3").Value
                            prof89 = per44 - ddd6
                            ' per1 is 100 when mmed is 0. Otherwise it is the margin over ddd6:
                            ' with per44 = 0.5 and mmed = 0.04, ddd6 = 0.48, prof89 = 0.02 and
                            ' per1 = 0.02 * 100 / 0.48 ≈ 4.17.
                            If mmed = 0 Then
                                per1 = 100
                            Else
                                If prof89 = 0 Then
                                    per1 = 0
                                Else
                                    per1 = prof89 * 100 / ddd6
                                End If
                            End If
                        ElseIf DataGridView1.Rows(d).Cells("Column4").Value = ckaa6 Then
                            total5 = Val(DataGridView1.Rows(d).Cells("Column3").Value) * sub_2
                            tt = mmed
                            per44 = DataGridView1.Rows(d).Cells("Column3").Value / sub_2
                            ddd6 = mmed * sub_2
                            prof = (per44 - ddd6) * DataGridView1.Rows(d).Cells("Column3").Value
                            prof_aa = prof_aa + (prof)
                            prof89 = 0
                            per1 = 0
                        End If
                        ' tt is rounded by formatting it with the counts4 format string and
                        ' parsing the text back.
                        tt = CDbl(tt.ToString(counts4))
                        ' prof, prof_aa and per1 are zeroed for every row, so the margins computed
                        ' above are not what reaches the inserts.
                        prof = 0
                        prof_aa = 0
                        per1 = 0
                        total6 = total4 - total5
                        dis = 0
                        dis = CDbl(dis.ToString(counts4))
                        aaaa23 = 0
                        aaaa23 = CDbl(aaaa23.ToString(counts4))
                        ' The line row is written with Modify_num(now_number_bill) and old_orderz
                        ' among its values. These are the same two values the stored-row lookup
                        ' above filters on.
                        Call insert_record11("drarador39", Modify_num(now_number_bill), name_bar, DataGridView1.Rows(d).Cells("Column1").Value, DataGridView1.Rows(d).Cells("Column2").Value, DataGridView1.Rows(d).Cells("Column15").Value, DataGridView1.Rows(d).Cells("Column7").Value, "", DataGridView1.Rows(d).Cells("Column12").Value, DataGridView1.Rows(d).Cells("Column13").Value, DataGridView1.Rows(d).Cells("Column21").Value, DataGridView1.Rows(d).Cells("Column22").Value, DataGridView1.Rows(d).Cells("Column23").Value, DataGridView1.Rows(d).Cells("Column3").Value, DataGridView1.Rows(d).Cells("Column4").Value, DataGridView1.Rows(d).Cells("Column19").Value, DataGridView1.Rows(d).Cells("Column17").Value, DataGridView1.Rows(d).Cells("Column11").Value, DataGridView1.Rows(d).Cells("Column18").Value, "", "", "", DataGridView1.Rows(d).Cells("Column26").Value, TextBox7.Text.Trim, TextBox3.Text.Trim, _
                                    TextBox5.Text.Trim, ComboBox2.Text, datese, tt_time1, ToolStripComboBox2.Text.Trim, ToolStripComboBox4.Text, ToolStripLabel3.Text.Trim, DomainUpDown1.Text, Label2.Text.Trim, Label47.Text.Trim, old_orderz, "i26", Module1.user_name, TextBox2.Text.Trim, ComboBox10.Text.Trim, ComboBox19.Text.Trim, Val(DataGridView1.Rows(d).Cells("Column8").Value), "", DataGridView1.Rows(d).Cells("Column32").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                        ' The material row goes to the table Get_t gives for the row's code. It
                        ' carries the unit-scaled cost ddd6 and the raw quantity from Column3.
                        Call insert_record(name2, now_number_bill, TextBox2.Text.Trim, name_bar, "", "", bas42, 1, "", DataGridView1.Rows(d).Cells("Column12").Value, DataGridView1.Rows(d).Cells("Column13").Value, "0", DataGridView1.Rows(d).Cells("Column7").Value, DataGridView1.Rows(d).Cells("Column32").Value, 0, 0, 0, 0, 0, 0, 0, 0, 0, Val(DataGridView1.Rows(d).Cells("Column3").Value), 0, Val(DataGridView1.Rows(d).Cells("Column7").Value), ComboBox2.Text, 0, 0, datese, "", "فاتورة اخراج", 0, ddd6, TextBox3.Text, TextBox7.Text, 0, 0, Val(DataGridView1.Rows(d).Cells("Column8").Value), 0, ToolStripComboBox4.Text, DataGridView1.Rows(d).Cells("Column11").Value, DataGridView1.Rows(d).Cells("Column3").Value, DataGridView1.Rows(d).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", "0", "0", "0", "0", "", "0", DataGridView1.Rows(d).Cells("Column17").Value, old_orderz, "0", "0", "0", "0", "", "", "", DataGridView1.Rows(d).Cells("Column1").Value, "", "", "i26", "", DataGridView1.Rows(d).Cells("Column18").Value, DataGridView1.Rows(d).Cells("Column19").Value, "", DataGridView1.Rows(d).Cells("Column21").Value, DataGridView1.Rows(d).Cells("Column22").Value, DataGridView1.Rows(d).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")

                        ' Up_date_mat runs once for each inserted row with the row's code, after
                        ' both inserts for that row.
                        Call Up_date_mat(DataGridView1.Rows(d).Cells("Column1").Value, 1)
7895:               Next
                    ' The account name from TextBox2 gets the same three Modify_table passes as
                    ' the taa38 and taa39 names. ComboBox10 is handled the same way just below.
                    name1 = Modify_table(TextBox2.Text.Trim)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    m_count1 = Modify_table(ComboBox10.Text)
                    m_count1 = Modify_table(m_count1)
                    m_count1 = Modify_table(m_count1)
                    ' The Label3 amount goes in t1 for the TextBox2 account and in t2 for the
                    ' ComboBox10 account. Each of these two postings is followed by a daily row
                    ' labelled KIND_A plus the bill number.
                    Call insert_record1(name1, Val(Label3.Text), "0", ComboBox10.Text, TextBox3.Text.Trim, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", "0", d_mklfa, Val(Label3.Text), "0", bas42, "1", KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "0", "", ToolStripLabel3.Text, "", "", "", "") ' daily all acounts 
                    Call insert_record9("daily", Val(Label3.Text), "0", TextBox2.Text.Trim, TextBox3.Text.Trim, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, 0, "0", "0", d_mklfa, Val(Label3.Text), "0", bas42, "1", KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    Call insert_record1(m_count1, "0", Val(Label3.Text), TextBox2.Text.Trim, TextBox3.Text.Trim, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, 0, old_orderz, 0, "", "0", C_mklfa, Val(Label3.Text), "0", bas42, "1", KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "0", "", ToolStripLabel3.Text, "", "", "", "") ' daily all acounts 
                    Call insert_record9("daily", "0", Val(Label3.Text), ComboBox10.Text, TextBox3.Text.Trim, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, 0, "0", "0", C_mklfa, Val(Label3.Text), "0", bas42, "1", KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim, "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If
            End If
        Catch ex As Exception
            ' An exception ends upd at this message. Steps that already ran are not reversed by
            ' this method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1254")
        End Try
    End Sub
    ''' <summary>
    ''' Each argument fills one value slot in order, so the target table must take exactly 33 values
    ''' in this column order.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table name is bracketed with any "]" doubled, so "a]b" becomes [a]]b] and stays one
        ' identifier.
        Dim strSQL As String = "insert into [" & table_name.Replace("]", "]]") & "] values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"
        Dim o1 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        For i As Integer = 1 To values.Length
            ' Parameter @t1 takes values(0), and so on up to @t33. A Nothing argument is sent as
            ' an empty string.
            o1.Parameters.AddWithValue("@t" & i, If(values(i - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            o1.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown and not rethrown, so a failed posting does not reach upd's handler
            ' and upd carries on with its next call.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4943")
        Finally
            ' The new connection is closed in Finally whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
