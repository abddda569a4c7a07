' Computes a selling or reference price for the item named t1 under the price category t3, for the
' customer account t2 and, in get_price_un, for the measuring unit t4. Both methods look the item
' up in treetable1 and go on only when exactly one row matches. They then take the cost from the
' mmed column of the latest row of the item's own table, whose name comes from mcom, and branch on
' the category to a fixed price, a markup on that cost, or the price of a recorded sale or
' purchase. The result is left in the shared d_price, divided by the value in TextBox1 and
' reformatted with countn. The adapters, datasets, rows, cost and d_price are class-level state,
' so each call overwrites what the previous one left, and a caught exception leaves d_price as it
' stood when the exception was raised.
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unit-aware variant: t4 is compared with the item's unite1, unite2 and unite3, and that match
    ''' picks the price columns and scales the cost by sub1 or sub2.
    ''' </summary>
    Sub get_price_un(t1 As String, t2 As String, t3 As String, t4 As String)
        ' The three unit names are read from the item row, so t4 must equal one of them exactly
        ' for any unit-specific branch to apply.
        Dim u1, u2, u3 As String
        ' These locals start at zero on every call, so s3 stays 0 when t4 matches no unit, and a
        ' fixed-price category then yields 0.
        Dim s1, s2, s3, uc As Decimal
        Try
            ' With no account in t2 the customer-specific lookup could match no bill rows, so it
            ' is replaced by the general last-sale price for the same unit.
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then
                t3 = "آخر بيع"
            End If
            strsql12 = "select * from treetable1 where mname = @t1 "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' A Nothing name is sent as an empty string, so the query then matches only items
            ' whose mname is empty.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is the row count minus one, so this holds only for exactly one match; no match
            ' or duplicate names go to the Else branch and set d_price to 0.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                u1 = data_row12.Item("unite1")
                u2 = data_row12.Item("unite2")
                u3 = data_row12.Item("unite3")
                s1 = data_row12.Item("sub1")
                s2 = data_row12.Item("sub2")
                ' br11 receives mnumber for the first unit and trem10 or trem11 for the second or
                ' third, falling back to mnumber when that column is empty; if t4 matches no unit,
                ' br11 keeps its earlier value.
                If u1 = t4 Then
                    br11 = data_row12.Item("mnumber")
                ElseIf u2 = t4 Then
                    br11 = data_row12.Item("trem10")
                    If br11 = "" Then
                        br11 = data_row12.Item("mnumber")
                    End If
                ElseIf u3 = t4 Then
                    br11 = data_row12.Item("trem11")
                    If br11 = "" Then
                        br11 = data_row12.Item("mnumber")
                    End If
                End If
                ' The item's table name is derived from mcom by passing it through Modify_table
                ' three times, and the result is placed directly into the SQL text rather than
                ' sent as a parameter.
                name2 = Modify_table(data_row12.Item("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' Rows are ordered by bdate then orderz, so the last row is the latest entry and
                ' its mmed becomes cost; an empty table gives cost 0.
                If kk13 < 0 Then
                    cost = 0
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = data_row13.Item("mmed")
                End If
                ' uc is the cost of one t4 unit, with sub1 and sub2 counted in first units: cost
                ' 10 and sub2 144 give 1440 for the third unit. If t4 matches no unit, uc stays at
                ' the first-unit cost.
                uc = cost
                If u1 = t4 Then
                    uc = cost
                ElseIf u2 = t4 Then
                    uc = cost * s1
                ElseIf u3 = t4 Then
                    uc = cost * s2
                End If
                ' Each category reads one column per unit, here pro6, trem17 and trem23, and then
                ' applies the item's pricing mode.
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro6")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem17")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem23")
                    End If
                    ' With pricing "0", s3 is a fixed price. With "1", s3 is a markup percent on
                    ' the cost of unit t4: cost 80 and s3 25 give 80 + 80*25/100 = 100. A cost of zero or below
                    ' gives 0. Any other pricing value leaves d_price as an earlier call set it.
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro5")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem16")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem22")
                    End If
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            ' The test is on cost rather than uc, so a positive cost always yields
                            ' a markup on the unit cost; with cost 10, sub1 12 and s3 20, the
                            ' result is 120 + 24 = 144.
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro4")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem15")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem21")
                    End If
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro3")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem14")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem20")
                    End If
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro2")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem13")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem19")
                    End If
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If u1 = t4 Then
                        s3 = data_row12.Item("pro1")
                    ElseIf u2 = t4 Then
                        s3 = data_row12.Item("trem12")
                    ElseIf u3 = t4 Then
                        s3 = data_row12.Item("trem18")
                    End If
                    If data_row12.Item("pricing") = "0" Then
                        d_price = s3
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = uc + ((uc * s3) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    ' This recomputes the same table name as before, from the same mcom value.
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' AND binds tighter than OR, so each of the two sale kinds is paired with
                    ' unite = t4. The last row by bdate and orderz is the most recent matching
                    ' sale.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' With no matching sale for this unit, the price is 0 and does not fall back
                    ' to a category price.
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price returns the cost scaled to unit t4, as uc was. If t4 matches
                    ' no unit, d_price is not assigned here and keeps its earlier value.
                    If u1 = t4 Then
                        d_price = cost
                    ElseIf u2 = t4 Then
                        d_price = cost * s1
                    ElseIf u3 = t4 Then
                        d_price = cost * s2
                    End If
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' This mirrors the last-sale query but uses the two purchase kinds, so the
                    ' latest matching purchase's ppu becomes the price.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then
                    ' Bills are filtered by account t2 and item t1 in ppu1 for either sale kind,
                    ' and lpay is read from the latest row. There is no unit filter, so the price
                    ' of the latest sale is used whatever unit it was recorded in.
                    query34 = "select * from billt where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = @t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34.Item("lpay")
                    Else
                        ' With no sale to this account, the fallback is the item's pro6 value,
                        ' read directly whatever t4 and the pricing mode are.
                        query34 = "select * from treetable1 where mname = @t1"
                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set34 = New DataSet
                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 >= 0 Then
                            data_row34 = data_set34.Tables(0).Rows(kk34)
                            d_price = data_row34.Item("pro6")
                        Else
                            d_price = 0
                        End If
                    End If
                End If
                ' The trimmed text is converted to a number for the division: d_price 150 and
                ' TextBox1 "1.5" give 100. Empty or non-numeric text raises a conversion
                ' exception, which the Catch reports.
                d_price = d_price / TextBox1.Text.Trim
                ' Formatting with countn and parsing back sets the precision: if countn were
                ' "0.00", 33.3333 would become 33.33.
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = 0
            End If
        Catch ex As Exception
            ' After the message, d_price keeps whatever value was assigned before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub
    ''' <summary>
    ''' Unit-free variant: it uses only the first-unit price columns pro1 to pro6, leaves cost
    ''' unscaled, and does not filter last sales or purchases by unit.
    ''' </summary>
    Sub get_price(t1 As String, t2 As String, t3 As String)
        Try
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then
                t3 = "آخر بيع"
            End If
            strsql12 = "select * from treetable1 where mname = @t1 "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' The same exactly-one-match rule applies: no row or duplicate names set d_price to 0.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                name2 = Modify_table(data_row12.Item("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 < 0 Then
                    cost = 0
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = data_row13.Item("mmed")
                End If
                ' In markup mode, cost 40 and pro6 50 give 40 + 40*50/100 = 60; a cost of zero or
                ' below gives 0, and a pricing value other than "0" or "1" leaves d_price
                ' unchanged.
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro6")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro6")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro5")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro5")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro4")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro4")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro3")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro3")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro2")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro2")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro1")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = (cost + ((cost * data_row12.Item("pro1")) / 100))
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Without a unit filter, the latest sale of either kind is used, in whatever
                    ' unit it was recorded.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price is the latest mmed cost as it stands, with no scaling and no
                    ' markup.
                    d_price = cost
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' This matches either purchase kind across all units, and the latest row's ppu
                    ' is taken.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then
                    ' This uses the same account-and-item bill lookup as the unit-aware method,
                    ' with lpay from the latest sale and pro6 as the fallback.
                    query34 = "select * from billt where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = @t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34.Item("lpay")
                    Else
                        query34 = "select * from treetable1 where mname = @t1"
                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set34 = New DataSet
                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 >= 0 Then
                            data_row34 = data_set34.Tables(0).Rows(kk34)
                            d_price = data_row34.Item("pro6")
                        Else
                            d_price = 0
                        End If
                    End If
                End If
                ' The same conversion and division by TextBox1 applies here as in get_price_un.
                d_price = d_price / TextBox1.Text.Trim
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = 0
            End If
        Catch ex As Exception
            ' d_price is not reset after the message, so callers can read a partial result.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try
    End Sub
End Class
