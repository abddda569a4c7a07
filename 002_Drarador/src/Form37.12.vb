' Looks up one item row in treetable1 by name and unit code, then works out four things for a
' chosen unit: its VAT rate, its item code, its unit cost and a price at a chosen level. The price
' is divided by the number in TextBox3 at the end. Cost comes either from the latest dated row of
' a per-item table or, for items with mchek "4", from a sum over component rows in drarador009.
' The cost and the date-based column choices both use DateTimePicker1's date. Results go into
' class-level fields such as d_price, Pvat, br11 and cost rather than being returned, and any
' exception is only shown in a message box.
Imports System.Data.SqlClient

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is matched against mname and t5 against the item's unit codes. t3 selects the price level
    ''' and t4 names the unit being priced. t2 is not read in this method.
    ''' </summary>
    Public Sub get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)

        Try

            ' AND binds tighter than OR, so each of the three alternatives requires mname to equal
            ' t1, while t5 may match mnumber, trem10 or trem11.
            strSQL12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so only exactly one matching row is priced. No match, or
            ' several matches, fall to the Else branch that sets d_price to 0.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then

                data_row12 = data_set12.Tables(0).Rows(kk12)
                Dim fsr01 As String = data_row12("unite1")
                Dim fsr02 As String = data_row12("unite2")
                Dim fsr03 As String = data_row12("unite3")
                Dim consoo As Decimal = data_row12("sub1")
                Dim consoo2 As Decimal = data_row12("sub2")
                Dim dd As String
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                ' The form date picks which of four VAT columns fills Pvat. Up to bas719 uses
                ' trem61, and bas722 and bas725 bound the next two columns. The last branch takes
                ' every remaining date.
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12("trem70"))
                End If

                ' fsr01 to fsr03 are the item's three unit names, and whichever equals t4 decides
                ' the code put in br11. The second and third units fall back to mnumber when their
                ' own code is empty. If t4 matches none of them, br11 keeps whatever it held
                ' before.
                If fsr01 = t4 Then
                    br11 = data_row12("mnumber")
                ElseIf fsr02 = t4 Then
                    br11 = data_row12("trem10")
                    If br11 = "" Then br11 = data_row12("mnumber")
                ElseIf fsr03 = t4 Then
                    br11 = data_row12("trem11")
                    If br11 = "" Then br11 = data_row12("mnumber")
                End If

                ' An mchek of "4" builds cost from components. Each drarador009 row for this mcom
                ' names a table, and that table's latest mmed times taa06 is added to cost. For
                ' example, mmed 5 with taa06 2 plus mmed 3 with taa06 4 gives 22.
                If data_row12("mchek") = "4" Then

                    strSQL46 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                    data_adapter46.SelectCommand.Parameters.AddWithValue("@taa01", data_row12("mcom").ToString())
                    data_set46 = New DataSet()
                    data_adapter46.Fill(data_set46)
                    kk46 = data_set46.Tables(0).Rows.Count - 1

                    cost = 0.0
                    Dim j1 As Integer = "0"
                    Dim hjr As Decimal
                    Dim ddd1 As String
                    Dim pp33 As String
                    ' With no component rows, kk46 is -1, the loop never runs, and cost stays 0.
                    Do While j1 <= kk46
                        data_row46 = data_set46.Tables(0).Rows(j1)
                        ddd1 = Module1.Modify_table(data_row46("taa05") & "  -" & data_row46("taa04"))
                        ddd1 = Module1.Modify_table(ddd1)
                        ddd1 = Module1.Modify_table(ddd1)
                        pp33 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' This reads the latest row on or before the picker date, with ties on
                        ' bdate broken by the highest orderz. A table with no such row counts that
                        ' component as 0.
                        strSQL47 = "select top 1 * from " & ddd1 & " where bdate <= '" & pp33 & "' order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlDataAdapter(strSQL47, CSUD)
                        data_set47 = New DataSet()
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            hjr = Val(data_row47("mmed"))
                        Else
                            hjr = 0.0
                        End If
                        cost = cost + (hjr * Val(data_row46("taa06")))
                        j1 += 1
                    Loop

                Else

                    ' Otherwise the item's own table, named from mcom, gives cost as mmed from its
                    ' latest row up to datese_vat, or 0 when it has none.
                    dd = Module1.Modify_table(data_row12("mcom"))
                    dd = Module1.Modify_table(dd)
                    dd = Module1.Modify_table(dd)
                    strSQL13 = "select top 1 * from " & dd & " where bdate <= '" & datese_vat & "'order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1

                    If kk13 < 0 Then
                        cost = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        cost = data_row13("mmed")
                    End If

                End If

                Dim sub77 As Decimal
                ' uc scales cost from the base unit to unit t4 by sub1 or sub2. For example, cost
                ' 10 with sub1 12 gives 120 for the second unit, and a 25 percent markup then
                ' gives 150. The markup branches below test cost, not uc, for being above 0.
                Dim uc As Decimal = cost
                If fsr01 = t4 Then
                    uc = cost
                ElseIf fsr02 = t4 Then
                    uc = cost * consoo
                ElseIf fsr03 = t4 Then
                    uc = cost * consoo2
                End If
                ' Levels "0" to "5" each read their own price column per unit. With pricing "0"
                ' that value is the price itself. With "1" it is a percent markup on unit t4's cost, e.g.
                ' cost 80 and 25 gives 100. Where cost is 0 or less, the price is 0.
                If t3 = "0" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro6")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem17")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem23")
                    End If

                    ' When pricing is neither "0" nor "1", d_price is not set by this level and
                    ' keeps its earlier value.
                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "1" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro5")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem16")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem22")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "2" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro4")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem15")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem21")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "3" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro3")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem14")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem20")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "4" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro2")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem13")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem19")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "5" Then

                    If fsr01 = t4 Then
                        sub77 = data_row12("pro1")
                    ElseIf fsr02 = t4 Then
                        sub77 = data_row12("trem12")
                    ElseIf fsr03 = t4 Then
                        sub77 = data_row12("trem18")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = sub77
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + (uc * sub77) / 100
                        Else
                            d_price = 0.0
                        End If
                    End If

                ElseIf t3 = "6" Then

                    ' Level 6 reads every row of the item's table whose bkind is one of the two
                    ' labels set below and whose unite equals t4. Rows are sorted by bdate then
                    ' orderz ascending, so the last row gives the most recent ppu. No rows gives a
                    ' price of 0.
                    dd = Module1.Modify_table(data_row12("mcom"))
                    dd = Module1.Modify_table(dd)
                    dd = Module1.Modify_table(dd)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    strSQL13 = "select * from " & dd & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@unite", If(t4, ""))
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1

                    If kk13 < 0 Then
                        d_price = 0.0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If

                ElseIf t3 = "7" Then

                    ' Level 7 prices at the unit cost itself, with the same unit scaling as uc.
                    If fsr01 = t4 Then
                        d_price = cost
                    ElseIf fsr02 = t4 Then
                        d_price = cost * consoo
                    ElseIf fsr03 = t4 Then
                        d_price = cost * consoo2
                    End If

                ElseIf t3 = "8" Then

                    ' Level 8 works the same way as level 6, using the other pair of bkind labels.
                    dd = Module1.Modify_table(data_row12("mcom"))
                    dd = Module1.Modify_table(dd)
                    dd = Module1.Modify_table(dd)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & dd & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@unite", If(t4, ""))
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1

                    If kk13 < 0 Then
                        d_price = 0.0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If

                End If

                ' Every level ends here. The price is divided by TextBox3's trimmed text, which is
                ' converted implicitly to a number. It is then formatted with the format string in
                ' countn and parsed back, so countn decides the rounding. A t3 outside "0" to "8"
                ' leaves d_price from the previous call and still divides it.
                d_price = d_price / TextBox3.Text.Trim
                d_price = CDbl(d_price.ToString(countn))

            Else

                ' Only d_price is reset here. Pvat, br11 and cost keep the values from any earlier
                ' call.
                d_price = 0.0

            End If


        Catch ex As Exception
            ' The message box is the only report of failure. Fields assigned before the exception
            ' keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub

End Class
