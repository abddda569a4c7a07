' Works out a unit price for one item line and leaves it in shared form fields, chiefly d_price,
' with the tax rate in Pvat, vat_k and the unit's code in br11. Get_price_un first finds exactly
' one item row in treetable1 and reads the latest cost from that item's own table. It then picks a
' price by the label in t3 and the unit in t4. The price is finally divided by the number in
' TextBox1 and passed through the countn format. Queries build a new adapter and dataset each time
' and share the CSUD connection string.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar2
Imports AxSHDocVw

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is matched to item names, t5 to any of the item's three codes, t4 to a unit name, t2 to a
    ''' customer account and t3 to a price label; the result is written to fields, not returned.
    ''' </summary>
    Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        Dim unite1 As String
        Dim unite2 As String
        Dim unite3 As String
        Dim aab_ As Decimal
        Dim abb_ As Decimal
        Dim mn11 As Decimal
        Try

            ' With no customer given, a request for the customer's last sale price falls back to
            ' the item's general last sale price.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Then
                t3 = "آخر بيع"
            End If

            ' In SQL, AND binds tighter than OR, so a row matches when the name equals t1 and any
            ' one of mnumber, trem10 or trem11 equals t5.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Only an exact single match is priced; no match or several matches give d_price 0 at
            ' the Else below.
            If kk12 = 0 Then

                data_row12 = data_set12.Tables(0).Rows(kk12)

                unite1 = data_row12("unite1")
                unite2 = data_row12("unite2")
                unite3 = data_row12("unite3")

                aab_ = data_row12("sub1")
                abb_ = data_row12("sub2")
                ' In yyyy/MM/dd form, text order follows date order, so the string comparisons
                ' below act as date ranges picking the tax column in force at that date.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12("trem70"))
                End If
                vat_k = Val(data_row12("trem62"))

                ' br11 gets the code for the chosen unit; empty trem10 or trem11 falls back to
                ' mnumber, and a t4 matching no unit leaves br11 as it was.
                If unite1 = t4 Then
                    br11 = data_row12("mnumber")
                ElseIf unite2 = t4 Then
                    br11 = data_row12("trem10")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                ElseIf unite3 = t4 Then
                    br11 = data_row12("trem11")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                End If

                ' Modify_table is applied three times in a row to mcom, and the result is used as
                ' the name of the item's own table.
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' The newest row by bdate, then orderz, supplies the cost in mmed; an empty table
                ' gives cost 0.
                strSQL13 = "select top 1 * from " & name2 & " order by bdate DESC ,orderz DESC"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 < 0 Then
                    cost = 0
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = data_row13("mmed")
                End If


                ' Each price label reads its own column per unit: pro columns for unite1, trem12
                ' to trem17 for unite2, trem18 to trem23 for unite3.
                If t3 = "مستهلك" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro6")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem17")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem23")

                    End If

                    ' pricing "0" uses the stored column as the price. Pricing "1" treats it as a
                    ' percent markup on cost, e.g. cost 200 with 15 gives 200 + 200*15/100 = 230.
                    ' With cost 0 or less, that price is 0.
                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If

                    End If

                ElseIf t3 = "مفرق" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro5")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem16")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem22")

                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If

                    End If

                ElseIf t3 = "تصدير" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro4")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem15")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem21")

                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If

                    End If

                ElseIf t3 = "موزع" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro3")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem14")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem20")

                    End If

                    ' Same rule as above, on the pro3, trem14 and trem20 columns.
                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then

                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "1/2جملة" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro2")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem13")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem19")

                    End If

                    ' Same rule as above, on the pro2, trem13 and trem19 columns.
                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "جملة" Then

                    If unite1 = t4 Then

                        mn11 = data_row12("pro1")

                    ElseIf unite2 = t4 Then

                        mn11 = data_row12("trem12")

                    ElseIf unite3 = t4 Then

                        mn11 = data_row12("trem18")

                    End If

                    ' Same rule as above, on the pro1, trem12 and trem18 columns.
                    If data_row12("pricing") = "0" Then
                        d_price = mn11
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + (cost * mn11) / 100

                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "آخر بيع" Then

                    ' Same table-name derivation as above, needed here because this branch queries
                    ' the item's table again with a filter.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)


                    k_name1 = "مبيع نقدي" : k_name2 = "مبيع آجل"

                    ' Rows are cash or credit sales for the unit t4, sorted oldest first, so the
                    ' last row read below is the most recent sale and its ppu is the price.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' No matching sale gives price 0.
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If

                ElseIf t3 = "السعر الوسطي" Then

                    ' cost is per unite1; larger units scale it by sub1 or sub2, e.g. cost 5 with
                    ' sub1 12 gives 60 for unite2.
                    If unite1 = t4 Then

                        d_price = cost

                    ElseIf unite2 = t4 Then

                        d_price = cost * aab_

                    ElseIf unite3 = t4 Then

                        d_price = cost * abb_
                    End If

                ElseIf t3 = "آخر شراء" Then

                    ' Same as the last-sale branch but over cash and credit purchases, so the most
                    ' recent purchase's ppu is used.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي" : k_name2 = "شراء آجل"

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
                        d_price = data_row13("ppu")
                    End If

                ElseIf t3 = "سعرآخر بيع للزبون" Then
                    ' bill2 rows for customer t2 and item t1 (held in ppu1), cash or credit sales,
                    ' oldest first; the last row's lpay is that customer's latest sale price.
                    query34 = "select * from bill2 where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = @t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34("lpay")
                    Else
                        ' With no sale to that customer, the item's pro6 column is used, the same
                        ' column as the "مستهلك" price for unite1.
                        query34 = "select * from treetable1 where mname = @t1"
                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
                        data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set34 = New DataSet
                        data_adapter34.Fill(data_set34)
                        kk34 = data_set34.Tables(0).Rows.Count - 1
                        If kk34 >= 0 Then
                            data_row34 = data_set34.Tables(0).Rows(kk34)
                            d_price = data_row34("pro6")
                        Else
                            d_price = 0
                        End If
                    End If
                End If

                ' TextBox1's trimmed text is converted to a number and divides the price, e.g. 1
                ' leaves it unchanged and 4 turns 100 into 25.
                d_price = d_price / TextBox1.Text.Trim
                ' Formatting with countn and converting back limits the stored price to the digits
                ' that format keeps.
                d_price = CDbl(d_price.ToString(countn))

            Else

                ' Reached when the item lookup did not return exactly one row.
                d_price = 0

            End If

        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item.
            d_price = 0
            ' The message title carries a fixed code that marks where the error was raised.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1151")
            Exit Sub
        End Try

    End Sub
End Class
