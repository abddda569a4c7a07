' Builds per-material sales summary rows for a date range and writes them to the roro table. It
' also holds small lookup helpers and list-box pickers for the form's text boxes. mat_g covers all
' accounts and mdraw9 covers the one account in TextBox1. Each queries the material's table,
' counts bill-number changes, sums outgoing quantity and discounts, picks a unit price by the mode
' held in sser, then hands the figures to insert_record1. Both rely on shared fields set before
' the call: strtdate, enddate, sser, materr, countn and counts, plus CSUD for reads and CSQD for
' writes. The helpers report through fields (acoex, matex, matexe, data_set2) rather than return
' values, so callers read those right after the call.
Imports System.Data.SqlClient
Partial Public Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summarises one material's sales across all accounts. su1 and su2 are divisors applied to
    ''' prices recorded in the second and third units (nune2, nune3) before averaging; nune1 prices
    ''' are used as they are. Results go to shared fields and then to one roro row.
    ''' </summary>
    Public Sub mat_g(ByVal mat As String, ByVal su1 As Decimal, ByVal su2 As Decimal, ByVal nune1 As String, ByVal nune2 As String, ByVal nune3 As String)
        Try
            ' The accumulators are shared fields, so they are cleared here; otherwise totals from
            ' the previous material would carry into this one.
            nu1 = 0
            qq = 0
            mmm = 0
            eg = 0
            hasm = 0
            eg1 = 0
            ' RadioButton4 selects sale kinds by prefix, while RadioButton5 and RadioButton6 pick
            ' one exact kind. Only the variable for the chosen mode is set here; the other keeps
            ' whatever value it last held.
            If RadioButton4.Checked = True Then
                ddd = "مبيع"
            ElseIf RadioButton5.Checked = True Then
                kind = "مبيع آجل"
            ElseIf RadioButton6.Checked = True Then
                kind = "مبيع نقدي"
            End If
            ' The material name passes through Modify_table three times, each output feeding the
            ' next. The result is concatenated into the FROM clause as a table name, so it cannot
            ' be bound as a parameter.
            d11 = Modify_table(mat)
            d11 = Modify_table(d11)
            d11 = Modify_table(d11)
            If RadioButton4.Checked = True Then
                ' The @ddd + '%' LIKE keeps rows whose bkind begins with the sale word, so both
                ' sale kinds match. Date bounds are inclusive, and rows are ordered by date then
                ' bill number, which the bill counting below depends on.
                query3 = "select * from " & d11 & " where bkind like @ddd + '%' and bdate >= @strtdate and bdate <= @enddate order by bdate , bnumber asc"
            Else
                query3 = "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and bkind = @kind order by bdate , bnumber asc "
            End If
            ' The adapter opens and closes the connection itself during Fill.
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            ' Both @ddd and @kind are always added, so whichever query text was chosen finds its
            ' value; Nothing becomes an empty string.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@ddd", If(ddd, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' An empty result gives -1, so the loop is skipped and all totals stay zero.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(ii)
                ' nu1 counts changes of bill number between consecutive rows, e.g. bnumbers 5, 5,
                ' 7 give nu1 = 2. A number that reappears after a different one is counted again.
                If ii = 0 Then
                    nu = data_row3.Item("bnumber")
                    nu1 = 1
                Else
                    If nu = data_row3.Item("bnumber") Then
                    Else
                        nu = data_row3.Item("bnumber")
                        nu1 = nu1 + 1
                    End If
                End If
                ' Quantity is summed from a_out and re-rounded after every row through the countn
                ' format string.
                qq = qq + Val(data_row3.Item("a_out"))
                qq = CDbl(qq.ToString(countn))
                ' sser chooses how the unit price mmm is found: a running weighted average of sale
                ' prices, the last purchase price, or a weighted average of purchase prices.
                If sser = "وسطي مبيعات" Then
                    ' Running weighted average: qqq holds the quantity so far and sss the average
                    ' so far. For example, rows with a_out 2 at ppu 10, then a_out 3 at ppu 15,
                    ' give mmm = (2*10 + 3*15) / (2 + 3) = 13.
                    If data_row3.Item("unite") = nune1 Then
                        If ii = 0 Then
                            qqq = data_row3.Item("a_out")
                            sss = data_row3.Item("ppu")
                            mmm = sss
                        Else
                            mmm1 = (qqq * sss) + (data_row3.Item("a_out") * data_row3.Item("ppu"))
                            mmm = mmm1 / (qqq + data_row3.Item("a_out"))
                            qqq = qqq + data_row3.Item("a_out")
                            sss = mmm
                        End If
                    ElseIf data_row3.Item("unite") = nune2 Then
                        If ii = 0 Then
                            qqq = data_row3.Item("a_out")
                            sss = data_row3.Item("ppu") / su1
                            mmm = sss
                        Else
                            mmm1 = (qqq * sss) + (data_row3.Item("a_out") * (data_row3.Item("ppu") / su1))
                            mmm = mmm1 / (qqq + data_row3.Item("a_out"))
                            qqq = qqq + data_row3.Item("a_out")
                            sss = mmm
                        End If
                    ElseIf data_row3.Item("unite") = nune3 Then
                        If ii = 0 Then
                            qqq = data_row3.Item("a_out")
                            sss = data_row3.Item("ppu") / su2
                            mmm = sss
                        Else
                            mmm1 = (qqq * sss) + (data_row3.Item("a_out") * (data_row3.Item("ppu") / su2))
                            mmm = mmm1 / (qqq + data_row3.Item("a_out"))
                            qqq = qqq + data_row3.Item("a_out")
                            sss = mmm
                        End If
                    End If
                ElseIf sser = "أخر شراء" Then
                    If ii = 0 Then
                        ki = "شراء نقدي"
                        kii = "شراء آجل"
                        km = "أول مدة"
                        query4 = _
                            "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and (bkind = @ki or  bkind = @kii" & _
                            " or  bkind = @km) order by bdate , bnumber asc "
                        data_adapter4 = New SqlDataAdapter(query4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", If(ki, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", If(kii, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@km", If(km, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        If kk4 >= 0 Then
                            ' kk4 indexes the last row, which is the latest by date and then bill
                            ' number.
                            data_row4 = data_set4.Tables(0).Rows(kk4)
                            mmm = data_row4.Item("ppu")
                        End If
                    End If
                ElseIf sser = "وسطي التكلفة" Then
                    ki = "شراء نقدي"
                    kii = "شراء آجل"
                    km = "أول مدة"
                    query4 = _
                       "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and (bkind = @ki or  bkind = @kii) order by bdate , bnumber asc "
                    data_adapter4 = New SqlDataAdapter(query4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", If(ki, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", If(kii, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For iii = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(iii)
                        If ii = 0 Then
                            If iii = 0 Then
                                qqq = data_row4.Item("a_in")
                                sss = data_row4.Item("ppu")
                                mmm = sss
                            Else
                                mmm1 = (qqq * sss) + (data_row4.Item("a_in") * data_row4.Item("ppu"))
                                mmm = mmm1 / (qqq + data_row4.Item("a_in"))
                                qqq = qqq + data_row4.Item("a_in")
                                sss = mmm
                            End If
                        End If
                    Next iii
                End If
                ' Discounts are summed from every sale row, whatever the pricing mode.
                hasm = hasm + data_row3.Item("discount")
            Next ii
            ' The value is total quantity times the chosen unit price, and eg1 is that value less
            ' the total discount. For example, qq 5, mmm 13 and hasm 4 give eg 65 and eg1 61.
            eg = qq * mmm
            eg1 = eg - hasm
            ' RadioButton2 drops discounts, so the net equals the gross.
            If RadioButton2.Checked = True Then
                hasm = 0
                eg1 = eg - hasm
            End If
            ' Each money figure is rounded by formatting through counts and parsing it back. Zero
            ' or negative results are stored as 0.
            If mmm > 0 Then
                mmm = mmm.ToString(counts)
                mmm = CDbl(mmm)
            Else
                mmm = 0
            End If
            If eg > 0 Then
                eg = eg.ToString(counts)
                eg = CDbl(eg)
            Else
                eg = 0
            End If
            If eg1 > 0 Then
                eg1 = eg1.ToString(counts)
                eg1 = CDbl(eg1)
            Else
                eg1 = 0
            End If
            If hasm > 0 Then
                hasm = hasm.ToString(counts)
                hasm = CDbl(hasm)
            Else
                hasm = 0
            End If

            ' With CheckBox2 checked, a row is written even for materials with no sales; otherwise
            ' only materials with a nonzero quantity are written. The numeric values become
            ' strings when passed.
            If CheckBox2.Checked = True Then

                insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, _
                               materr, sser, "", Label18.Text, Label22.Text, Label25.Text)

            Else

                If qq <> 0 Then
                    insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, _
                                   materr, sser, "", Label18.Text, Label22.Text, Label25.Text)
                End If

            End If
        Catch ex As Exception
            ' Any database or conversion error raised before the insert is shown, and this
            ' material gets no roro row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1351")
        End Try
    End Sub
    ''' <summary>
    ''' Same summary as mat_g, but limited to the account typed in TextBox1 and written to the same
    ''' roro table.
    ''' </summary>
    Public Sub mdraw9(ByVal mat As String)
        Try
            Dim ddat1 As String
            Dim data_set01 As New DataSet
            If RadioButton4.Checked = True Then
                ddd = "مبيع"
            ElseIf RadioButton5.Checked = True Then
                kind = "مبيع آجل"
            ElseIf RadioButton6.Checked = True Then
                kind = "مبيع نقدي"
            End If
            ddat1 = Modify_table(mat)
            ddat1 = Modify_table(ddat1)
            ddat1 = Modify_table(ddat1)
            Dim data_row01 As DataRow
            Dim query01 As String
            If RadioButton4.Checked = True Then
                query01 = "select * from " & ddat1 & " where acount = @acount" & " and  bkind like @ddd + '%' and bdate >= @strtdate and bdate <= @enddate order by bdate , bnumber asc"
            Else
                query01 = "select * from " & ddat1 & " where acount = @acount" & " and bdate >= @strtdate and bdate <= @enddate and bkind = @kind order by bdate , bnumber asc "
            End If

            Dim data_adapter01 As New SqlDataAdapter(query01, CSUD)
            ' The trimmed account text is bound with one trailing space appended.
            data_adapter01.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim & " ")
            data_adapter01.SelectCommand.Parameters.AddWithValue("@ddd", If(ddd, ""))
            data_adapter01.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_adapter01.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter01.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set01 = New DataSet
            data_adapter01.Fill(data_set01)
            Dim Row01 = data_set01.Tables(0)
            Dim kk01 As Integer
            kk01 = data_set01.Tables(0).Rows.Count - 1
            ' With no matching rows the method jumps past the insert. Unlike mat_g, nothing is
            ' written even when CheckBox2 is checked, and the previous totals are not cleared.
            If kk01 < 0 Then
                GoTo bev2
            End If
            qq = 0
            hasm = 0
            mmm = 0
            For ii = 0 To kk01
                data_row01 = data_set01.Tables(0).Rows(ii)
                If ii = 0 Then
                    nu = data_row01.Item("bnumber")
                    nu1 = 1
                Else
                    If nu = data_row01.Item("bnumber") Then
                    Else
                        nu = data_row01.Item("bnumber")
                        nu1 = nu1 + 1
                    End If
                End If
                ' The quantity is added directly, without the Val conversion mat_g uses.
                qq = qq + data_row01.Item("a_out")
                qq = CDbl(qq.ToString(countn))
                ' Unlike mat_g, all rows are averaged at their recorded ppu, with no unit
                ' conversion.
                If sser = "وسطي مبيعات" Then
                    If ii = 0 Then
                        qqq = data_row01.Item("a_out")
                        sss = data_row01.Item("ppu")
                        mmm = sss
                    Else
                        mmm1 = (qqq * sss) + (data_row01.Item("a_out") * data_row01.Item("ppu"))
                        mmm = mmm1 / (qqq + data_row01.Item("a_out"))
                        qqq = qqq + data_row01.Item("a_out")
                        sss = mmm
                    End If
                ElseIf sser = "أخر شراء" Then
                    If ii = 0 Then
                        ki = "شراء نقدي"
                        kii = "شراء آجل"
                        km = "أول مدة"
                        ' Each OR branch repeats the date bounds, so even without parentheses the
                        ' filter means purchases or opening entries within the range.
                        query4 = _
                            "select * from " & ddat1 & " where bdate >= @strtdate and bdate <= @enddate and bkind = @ki or bdate >= @strtdate and bdate <= @enddate and bkind = @kii or bdate >= @strtdate and bdate <= @enddate and bkind = @km order by bdate , bnumber asc "
                        data_adapter4 = New SqlDataAdapter(query4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", If(ki, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", If(kii, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@km", If(km, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        If kk4 >= 0 Then
                            data_row4 = data_set4.Tables(0).Rows(kk4)
                            mmm = data_row4.Item("ppu")
                        End If
                    End If
                ElseIf sser = "وسطي التكلفة" Then
                    ki = "شراء نقدي"
                    kii = "شراء آجل"
                    km = "أول مدة"
                    ' This cost average includes opening entries (@km), which the mat_g version
                    ' leaves out.
                    query4 = _
                       "select * from " & ddat1 & " where bdate >= @strtdate and bdate <= @enddate and bkind = @ki or bdate >= @strtdate and bdate <= @enddate and bkind = @kii or bdate >= @strtdate and bdate <= @enddate and bkind = @km order by bdate , bnumber asc "
                    data_adapter4 = New SqlDataAdapter(query4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", If(ki, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", If(kii, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@km", If(km, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For iii = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(iii)
                        If ii = 0 Then
                            If iii = 0 Then
                                qqq = data_row4.Item("a_in")
                                sss = data_row4.Item("ppu")
                                mmm = sss
                            Else
                                mmm1 = (qqq * sss) + (data_row4.Item("a_in") * data_row4.Item("ppu"))
                                mmm = mmm1 / (qqq + data_row4.Item("a_in"))
                                qqq = qqq + data_row4.Item("a_in")
                                sss = mmm
                            End If
                        End If
                    Next iii
                End If
                hasm = hasm + data_row01.Item("discount")
            Next ii
            eg = qq * mmm
            eg1 = eg - hasm
            If RadioButton2.Checked = True Then
                hasm = 0
                eg1 = eg - hasm
            End If
            ' Here all four figures are rounded with countn rather than counts, and negative
            ' values are kept instead of clamped to 0.
            mmm = CDbl(mmm.ToString(countn))
            eg = CDbl(eg.ToString(countn))
            eg1 = CDbl(eg1.ToString(countn))
            hasm = CDbl(hasm.ToString(countn))
            If CheckBox2.Checked = True Then
                insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, _
                               materr, sser, "", Label18.Text, Label22.Text, Label25.Text)
            Else
                If qq <> 0 Then
                    insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, _
                                   materr, sser, "", Label18.Text, Label22.Text, Label25.Text)
                End If
            End If
bev2:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1352")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 16 values into table_name with no column list, so the argument order must
    ''' match the table's column order. The table name is concatenated into the text, while the
    ''' values are parameters, with Nothing turned into an empty string.
    ''' </summary>
    Public Sub insert_record1( _
              ByVal table_name As String, _
              ByVal t1 As String, _
              ByVal t2 As String, _
              ByVal t3 As String, _
              ByVal t4 As String, _
              ByVal t5 As String, _
              ByVal t6 As String, _
              ByVal t7 As String, _
              ByVal t8 As String, _
              ByVal t9 As String, _
              ByVal t10 As String, _
              ByVal t11 As String, _
              ByVal t12 As String, _
              ByVal t13 As String, _
              ByVal t14 As String, _
              ByVal t15 As String, _
              ByVal t16 As String)
        oCmd = New SqlCommand
        ' Writes use CSQD, while every read in this file uses CSUD.
        oCmd.Connection = New SqlConnection(CSQD)
        Dim sSql As String = "insert into " & table_name & " values ( " & _
            "@t1,@t2,@t3,@t4,@t5,@t6,@t7," & _
            "@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16)"
        ' oCmd only carries the connection; ocm is the command that runs.
        Dim ocm As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
        ocm.Parameters.AddWithValue("@t1", If(t1, ""))
        ocm.Parameters.AddWithValue("@t2", If(t2, ""))
        ocm.Parameters.AddWithValue("@t3", If(t3, ""))
        ocm.Parameters.AddWithValue("@t4", If(t4, ""))
        ocm.Parameters.AddWithValue("@t5", If(t5, ""))
        ocm.Parameters.AddWithValue("@t6", If(t6, ""))
        ocm.Parameters.AddWithValue("@t7", If(t7, ""))
        ocm.Parameters.AddWithValue("@t8", If(t8, ""))
        ocm.Parameters.AddWithValue("@t9", If(t9, ""))
        ocm.Parameters.AddWithValue("@t10", If(t10, ""))
        ocm.Parameters.AddWithValue("@t11", If(t11, ""))
        ocm.Parameters.AddWithValue("@t12", If(t12, ""))
        ocm.Parameters.AddWithValue("@t13", If(t13, ""))
        ocm.Parameters.AddWithValue("@t14", If(t14, ""))
        ocm.Parameters.AddWithValue("@t15", If(t15, ""))
        ocm.Parameters.AddWithValue("@t16", If(t16, ""))
        ' Errors are shown rather than raised, so callers cannot tell whether the row was written.
        ' The connection is closed in every case.
        Try
            oCmd.Connection.Open()
            ocm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets photo and roro1 to roro3. With no WHERE clause, every row of table_name receives the
    ''' same four values.
    ''' </summary>
    Public Sub update_recordm(ByVal table_name As String, _
             ByVal t1 As String, _
             ByVal t2 As String, _
             ByVal t3 As String, _
             ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim sSql As String = "update " & table_name & _
        " set  photo = @t1, roro1 = @t2, roro2 = @t3, roro3 = @t4"
        Dim ocm As SqlCommand = New SqlCommand(sSql, oCmd.Connection)
        ocm.Parameters.AddWithValue("@t1", If(t1, ""))
        ocm.Parameters.AddWithValue("@t2", If(t2, ""))
        ocm.Parameters.AddWithValue("@t3", If(t3, ""))
        ocm.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            ocm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up acouname in treetable.acom and reports through acoex: 0 when at least one row
    ''' matches, 1 when none does. There is no Try, so a database error reaches the caller.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set As New DataSet
        Dim kk As Integer

        Dim query As String

        query = "select * from treetable where acom = @acom"
        Dim cn1 As New SqlConnection(CSUD)
        Dim data_adapter As New SqlDataAdapter(query, CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))

        data_set = New DataSet
        data_adapter.Fill(data_set)
        kk = data_set.Tables(0).Rows.Count - 1
        If kk >= 0 Then
            acoex = 0
        ElseIf kk < 0 Then
            acoex = 1
        End If

    End Sub
    ''' <summary>
    ''' Reports through matex whether matname is in treetable1.mcom: 0 when found, 1 when not. The
    ''' fetched rows stay in the shared data_set2 for the caller.
    ''' </summary>
    Private Sub material_exist(ByVal matname As String)
        Try

            ' An empty name skips the query and sets matex to 0, as if found, and matexe to "n".
            ' matexe is set on this path only.
            If matname = "" Then
                matex = 0
                matexe = "n"
                Exit Sub
            End If
            Dim ss As Integer
            Dim query4 As String

            query4 = "select * from treetable1 where mcom = @mcom"
            Dim cn1 As New SqlConnection(CSUD)
            Dim data_adapter4 As New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@mcom", matname)

            data_set2 = New DataSet
            data_adapter4.Fill(data_set2)
            ss = data_set2.Tables(0).Rows.Count - 1
            If ss >= 0 Then
                matex = 0
            ElseIf ss < 0 Then
                matex = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1073")
        End Try
    End Sub
    ''' <summary>
    ''' ListBox1, 9, 2 and 10 act as pick lists for TextBox1, 3, 2 and 4. A double-click copies the
    ''' chosen item into its text box and hides the list.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        TextBox1.Text = ListBox1.SelectedItem
        ListBox1.Visible = False
    End Sub
    ''' <summary>
    ''' Double-click fills TextBox3 from the chosen item and hides the list.
    ''' </summary>
    Private Sub ListBox9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox9.DoubleClick
        TextBox3.Text = ListBox9.SelectedItem
        ListBox9.Visible = False
    End Sub
    ''' <summary>
    ''' Entering the list preselects the first item so keyboard selection starts there. When that is
    ''' the only item, it is accepted at once and the list hides.
    ''' </summary>
    Private Sub ListBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                TextBox1.Text = ListBox1.SelectedItem
                ListBox1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same auto-pick rule as ListBox1, feeding TextBox3.
    ''' </summary>
    Private Sub ListBox9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox9.Enter
        If ListBox9.Items.Count >= 1 Then
            ListBox9.SetSelected(0, True)
            If ListBox9.Items.Count = 1 Then
                ListBox9.SetSelected(0, True)
                TextBox3.Text = ListBox9.SelectedItem
                ListBox9.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-click fills TextBox2 from the chosen item and hides the list.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Same auto-pick rule, feeding TextBox2: a single item is taken without further input.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                TextBox2.Text = ListBox2.SelectedItem
                ListBox2.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-click fills TextBox4 from the chosen item and hides the list.
    ''' </summary>
    Private Sub ListBox10_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox10.DoubleClick
        TextBox4.Text = ListBox10.SelectedItem
        ListBox10.Visible = False
    End Sub
    ''' <summary>
    ''' Same auto-pick rule, feeding TextBox4; an empty list is left as it is.
    ''' </summary>
    Private Sub ListBox10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox10.Enter
        If ListBox10.Items.Count >= 1 Then
            ListBox10.SetSelected(0, True)
            If ListBox10.Items.Count = 1 Then
                ListBox10.SetSelected(0, True)
                TextBox4.Text = ListBox10.SelectedItem
                ListBox10.Visible = False
            End If
        End If
    End Sub
End Class
