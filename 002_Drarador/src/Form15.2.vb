' Builds sales-report lines for materials over a date range. fg and salse_rep9 read one material's
' movement table for sale rows of the chosen kind, count bills, sum quantities and discounts, pick
' a unit price by the mode in sser, then hand the results to insert_record1. salse_rep7 passes
' each checked treetable1 entry to mdraw9; salse_rep8 passes each checked entry under the TextBox4
' entry's mfraction prefix to mat_g, setting the shared mat that salse_rep9 reads. fg reads ddd,
' kind, strtdate, enddate and sser from shared state, so they must be set before it runs.
Imports System.Data.SqlClient
Partial Public Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter for salse_rep7's treetable1 query; each call replaces it.
    ''' </summary>
    Dim data_adapter9 As SqlDataAdapter

    ''' <summary>
    ''' In salse_rep7 this first holds the last row index, then serves as the loop counter.
    ''' </summary>
    Dim iu As Integer
    Dim data_row9 As DataRow

    ''' <summary>
    ''' Records the material being processed so the Catch message in fg can name it.
    ''' </summary>
    Dim ii_15 As String
    Sub fg(ByVal maten As String)

        Try

            ' qq (quantity out) and hasm (discounts) are shared running totals, so they must be
            ' cleared before each material.
            qq = 0
            hasm = 0
            ' The table name comes from three chained Modify_table calls; salse_rep9 uses the same
            ' chain on mat.
            d11 = Modify_table(maten) : d11 = Modify_table(d11) : d11 = Modify_table(d11)

            ' RadioButton4 matches kinds by prefix through LIKE on ddd; the other branch needs an
            ' exact match on kind.
            If RadioButton4.Checked = True Then
                query3 = "select * from " & d11 & " " & _
                      "where bkind like @ddd and bdate >= @strtdate" & _
                      " and bdate <= @enddate order by bdate , bnumber asc "

            Else
                query3 = "select * from " & d11 & " " & _
                        "where bdate >= @strtdate" & _
                       " and bdate <= @enddate and bkind = @kind order by bdate ,bnumber asc"
            End If

            ' Both query forms share one parameter set, so the parameter the chosen query doesn't
            ' use is simply ignored. A Nothing date or kind is sent as an empty string, and ddd
            ' gets "%" appended for prefix matching.
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@ddd", ddd & "%")
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index, or -1 with no rows, which skips the loop and is handled
            ' after it.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To kk3
                ii_15 = maten
                data_row3 = data_set3.Tables(0).Rows(ii)

                ' nu1 counts bills: because rows are ordered by bdate then bnumber, it grows only
                ' when bnumber differs from the previous row. For bnumbers 5, 5, 7 the count is 2.
                If ii = 0 Then
                    nu = data_row3("bnumber")
                    nu1 = 1
                ElseIf nu <> data_row3("bnumber") Then
                    nu = data_row3("bnumber")
                    nu1 = nu1 + 1
                End If
                qq = qq + Val(data_row3("a_out"))

                ' Running weighted average of sale prices: the first row seeds qty and price, and
                ' each later row blends in. For 10 at 2 then 30 at 4: mmm1 = 20 + 120 = 140 and
                ' mmm = 140 / 40 = 3.5.
                If sser = "وسطي مبيعات" Then
                    If ii = 0 Then

                        qqq = Val(data_row3("a_out"))
                        sss = Val(data_row3("ppu"))
                        mmm = sss
                    Else
                        mmm1 = qqq * sss + Val(data_row3("a_out") * Val(data_row3("ppu")))

                        ' When the combined quantity is zero the price is set to 0 instead of
                        ' dividing.
                        If qqq + Val(data_row3("a_out")) = 0 Then
                            mmm = 0
                        Else
                            mmm = mmm1 / (qqq + Val(data_row3("a_out")))
                        End If
                        qqq = qqq + data_row3("a_out")
                        sss = mmm
                    End If
                ElseIf sser = "أخر شراء" Then

                    ' This mode acts only on the first sale row. It reads the purchase rows of
                    ' kinds ki, kii and km in the range and keeps the ppu of the last one in date
                    ' and bill order.
                    If ii = 0 Then

                        ki = "شراء نقدي" : kii = "شراء آجل" : km = "أول مدة"


                        ' AND binds tighter than OR, which is why every OR branch repeats the date
                        ' bounds.
                        query4 = "select * from " & d11 & " " & _
                      "where bdate >= @strtdate and bdate <= @enddate and bkind = '" & ki & "' or bdate >= @strtdate and bdate <= @enddate and bkind = '" & kii & "' or bdate >= @strtdate and bdate <= @enddate and bkind = '" & km & "' order by bdate , bnumber asc "

                        data_adapter4 = New SqlDataAdapter(query4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        ' With no purchase rows kk4 is -1, the indexer throws and the Catch shows
                        ' the message, so nothing is inserted.
                        data_row4 = data_set4.Tables(0).Rows(kk4)

                        mmm = Val(data_row4("ppu"))

                    End If
                ElseIf sser = "وسطي التكلفة" Then

                    ' The purchase query runs for every sale row, but accumulation happens only
                    ' when ii = 0. mmm thus ends as the a_in-weighted average ppu of the ki, kii
                    ' and km rows, computed once.
                    ki = "شراء نقدي" : kii = "شراء آجل" : km = "أول مدة"

                    query4 = "select * from " & d11 & " " & _
                      "where bdate >= @strtdate and bdate <= @enddate and bkind = '" & ki & "' or bdate >= @strtdate and bdate <= @enddate and bkind = '" & kii & "' or bdate >= @strtdate and bdate <= @enddate and bkind = '" & km & "' order by bdate , bnumber asc "

                    data_adapter4 = New SqlDataAdapter(query4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For iii = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(iii)
                        If ii = 0 Then


                            If iii = 0 Then

                                qqq = Val(data_row4("a_in"))
                                sss = Val(data_row4("ppu"))
                                mmm = sss


                            Else
                                mmm1 = qqq * sss + ((Val(data_row4("a_in"))) * Val(data_row4("ppu")))
                                mmm = mmm1 / (qqq + Val(data_row4("a_in")))
                                qqq = qqq + Val(data_row4("a_in"))
                                sss = mmm
                            End If
                        End If
                    Next
                End If
                ' Discounts are summed from the sale rows whatever the pricing mode.
                hasm = hasm + Val(data_row3("discount"))
            Next

            ' With no sale rows the bill count and price are forced to zero, making both totals
            ' zero.
            If kk3 < 0 Then


                nu1 = 0
                mmm = 0
            End If

            ' Gross is quantity times unit price; net subtracts the discounts. With RadioButton2,
            ' discounts are dropped so net equals gross.
            eg = qq * mmm

            eg1 = eg - (hasm)
            If RadioButton2.Checked = True Then
                hasm = 0
                eg1 = eg - (hasm)
            End If


            ' Values are replaced by their formatted forms: price with three decimals, the rest
            ' with the countn pattern.
            mmm = mmm.ToString("N3")
            eg = eg.ToString(countn) : eg1 = eg1.ToString(countn) : qq = qq.ToString(countn) : hasm = hasm.ToString(countn)

            ' With CheckBox2 checked, materials with zero quantity are still inserted; otherwise
            ' they are skipped.
            If CheckBox2.Checked = True Then
                insert_record1("roro", maten, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)

            Else
                If qq = 0 Then Exit Sub
                insert_record1("roro", maten, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)

            End If


        Catch ex As Exception
            ' The message is prefixed with the material code held in ii_15.
            MsgBox(ii_15 & " " & ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4658")

        End Try
    End Sub
    ''' <summary>
    ''' Loads every treetable1 row with mchek = 1 and calls mdraw9 with each row's mcom, in returned
    ''' order. It returns early when there are no rows.
    ''' </summary>
    Sub salse_rep7()

        Try
            Dim dd4 As String
            Dim data1 As New DataSet


            dd4 = "select * from treetable1 where mchek = 1 "

            data_adapter9 = New SqlDataAdapter(dd4, CSUD)
            data1 = New DataSet
            data_adapter9.Fill(data1)


            iu = data1.Tables(0).Rows.Count - 1
            If iu < 0 Then Exit Sub
            ' The bound is evaluated once at loop entry, so reusing iu as the counter still walks
            ' every row.
            For iu = 0 To iu

                data_row9 = data1.Tables(0).Rows(iu)

                mdraw9(data_row9("mcom"))

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2270")

        End Try

    End Sub
    ''' <summary>
    ''' Finds the mfraction of the entry typed in TextBox4, then calls mat_g for each checked row
    ''' whose mfraction starts with it.
    ''' </summary>
    Sub salse_rep8()
        Dim me2 As String
        Dim maten1 As String
        Try

            me2 = TextBox4.Text.Trim()

            query7 = "select * from treetable1 " & _
            "where mcom = @mcom"

            data_adapter7 = New SqlDataAdapter(query7, CSUD)
            data_adapter7.SelectCommand.Parameters.AddWithValue("@mcom", me2)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            kk7 = data_set7.Tables(0).Rows.Count - 1

            ' mfraction is read only when exactly one row matches. Otherwise maten1 stays Nothing,
            ' the pattern becomes just "%", and every checked row is visited.
            If kk7 = 0 Then

                data_row7 = data_set7.Tables(0).Rows(kk7)
                maten1 = data_row7("mfraction")

            End If
            query8 = "select * from treetable1 " & _
            "where mfraction like @mfraction and mchek = 1 "

            data_adapter8 = New SqlDataAdapter(query8, CSUD)
            ' A prefix such as "12" becomes "12%", matching 12, 121 or 1205.
            data_adapter8.SelectCommand.Parameters.AddWithValue("@mfraction", maten1 & "%")
            data_set8 = New DataSet
            data_adapter8.Fill(data_set8)

            kk8 = data_set8.Tables(0).Rows.Count - 1

            For jj = 0 To kk8

                data_row8 = data_set8.Tables(0).Rows(jj)

                ' mat is set before mat_g runs; salse_rep9 reads this same field as its material.
                mat = data_row8("mcom") : mat_g(mat, data_row8("sub1"), data_row8("sub2"), data_row8("unite1"), data_row8("unite2"), data_row8("unite3"))

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1350")


        End Try
    End Sub
    ''' <summary>
    ''' Same calculation as fg, but for the shared mat, and it sets the sale-kind filter from the
    ''' radio buttons itself.
    ''' </summary>
    Sub salse_rep9()

        Try

            qq = 0
            hasm = 0
            ' RadioButton4 sets the prefix ddd; RadioButton5 and RadioButton6 set the exact kind.
            ' The other variable keeps its earlier value, but only the one the selected query uses
            ' matters.
            If RadioButton4.Checked = True Then
                ddd = "مبيع"

            ElseIf RadioButton5.Checked = True Then
                kind = "مبيع آجل"
            ElseIf RadioButton6.Checked = True Then
                kind = "مبيع نقدي"
            End If

            d11 = Modify_table(mat) : d11 = Modify_table(d11) : d11 = Modify_table(d11)

            If RadioButton4.Checked = True Then
                query3 = "select * from " & d11 & " where bkind like @ddd and bdate >= @strtdate and bdate <= @enddate order by bdate , bnumber asc"
            Else
                query3 = "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and bkind = @kind order by bdate , bnumber asc "
            End If

            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@ddd", ddd & "%")
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kind", If(kind, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For ii = 0 To kk3

                data_row3 = data_set3.Tables(0).Rows(ii)

                If ii = 0 Then
                    nu = data_row3("bnumber")
                    nu1 = 1
                ElseIf nu <> data_row3("bnumber") Then
                    nu = data_row3("bnumber")
                    nu1 = nu1 + 1
                End If
                qq = qq + data_row3("a_out")

                If sser = "وسطي مبيعات" Then
                    If ii = 0 Then

                        qqq = data_row3("a_out")
                        sss = data_row3("ppu")
                        mmm = sss
                    Else
                        mmm1 = qqq * sss + data_row3("a_out") * data_row3("ppu")
                        mmm = mmm1 / (qqq + data_row3("a_out"))
                        qqq = qqq + data_row3("a_out")
                        sss = mmm
                    End If
                ElseIf sser = "أخر شراء" Then

                    If ii = 0 Then

                        ki = "شراء نقدي" : kii = "شراء آجل" : km = "أول مدة"

                        ' Here the kind tests are grouped in parentheses, so the date bounds are
                        ' written once.
                        query4 = "select * from " & d11 & " " & _
                      "where bdate >= @strtdate and bdate <= @enddate and (bkind = '" & ki & "' or  bkind = '" & kii & "' or  bkind = '" & km & "') order by bdate , bnumber asc "

                        data_adapter4 = New SqlDataAdapter(query4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        data_row4 = data_set4.Tables(0).Rows(kk4)

                        mmm = data_row4("ppu")

                    End If
                ElseIf sser = "وسطي التكلفة" Then

                    ki = "شراء نقدي" : kii = "شراء آجل" : km = "أول مدة"

                    ' This average-cost query covers only the ki and kii kinds, while fg also
                    ' includes km.
                    query4 = "select * from " & d11 & " " & _
                      "where bdate >= @strtdate and bdate <= @enddate and (bkind = '" & ki & "' or  bkind = '" & kii & "') order by bdate , bnumber asc "

                    data_adapter4 = New SqlDataAdapter(query4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For iii = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(iii)
                        If ii = 0 Then


                            If iii = 0 Then

                                qqq = data_row4("a_in")
                                sss = data_row4("ppu")
                                mmm = sss


                            Else
                                mmm1 = qqq * sss + data_row4("a_in") * data_row4("ppu")
                                mmm = mmm1 / (qqq + data_row4("a_in"))
                                qqq = qqq + data_row4("a_in")
                                sss = mmm
                            End If
                        End If
                    Next
                End If
                hasm = hasm + data_row3("discount")
            Next
            eg = qq * mmm

            eg1 = eg - (hasm)
            If RadioButton2.Checked = True Then
                hasm = 0
                eg1 = eg - (hasm)
            End If

            ' Zero results stay 0; nonzero ones get fixed patterns here instead of countn.
            If mmm <> 0 Then mmm = Format(mmm, "#,#0.000") Else mmm = 0
            If eg <> 0 Then eg = Format(eg, "###,###,###,###.00") Else eg = 0
            If eg1 <> 0 Then eg1 = Format(eg1, "###,###,###,###.00") Else eg1 = 0
            If hasm <> 0 Then hasm = Format(hasm, "########.00") Else hasm = 0


            ' Same rule as fg: CheckBox2 keeps zero-quantity materials, otherwise they are
            ' skipped.
            If CheckBox2.Checked = True Then
                insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)

            Else
                If qq = 0 Then Exit Sub
                insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1353")


        End Try
    End Sub
End Class
