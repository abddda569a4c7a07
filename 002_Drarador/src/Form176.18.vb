' Looks up a unit price for one item on the invoice row being edited in the form's grid, and
' leaves it in the shared field d_price for the caller to read. Get_price_un finds the item's row
' in treetable1 and sets form-level fields from it: the VAT rate chosen by the invoice date,
' vat_k, br11, unit_X and cost. It also sets the row's Column19 cell. It then takes a price from
' one of four sources, chosen by the requested price level and unit: the item's own price columns,
' the latest sale or purchase row in a table named from the item, the cost, or the customer's last
' sale in bill2. The price is divided by the number in TextBox1 and rounded with the countn
' format. mow_data1_row must point at an existing grid row before the call.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is matched against item names, t2 against account numbers, t3 selects the price level, t4
    ''' names the unit and t5 is matched against the item codes. Nothing is returned; results go to
    ''' shared fields and the grid.
    ''' </summary>
    Public Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer)
        Try
            Dim unit_1, unit_2, unit_3 As String
            Dim sub_1, sub_2, price_s As Decimal
            ' Without an account, a request for the customer's last sale price falls back to the
            ' item's general last sale price.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Then
                t3 = "آخر بيع"
            End If
            ' AND binds tighter than OR, so a row matches when its name equals t1 and t5 equals
            ' any one of mnumber, trem10 or trem11.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' Nothing is sent as an empty string, so the query still runs and simply finds no row.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Pricing continues only when exactly one row matches. With no match, kk12 is -1, and
            ' with several matches it is above 0; both cases end with d_price 0.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                unit_1 = data_row12("unite1")
                unit_2 = data_row12("unite2")
                unit_3 = data_row12("unite3")
                sub_1 = data_row12("sub1")
                sub_2 = data_row12("sub2")
                ' The year-first format keeps text order the same as date order. The chain takes
                ' the first threshold the date does not pass, and the last branch catches every
                ' later date.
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
                ' This is the combo cell of the grid row at mow_data1_row. An invalid row index
                ' throws here, after the VAT fields are already set.
                Dim combin_color As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                ' The units are tried in order, so the first equal unit wins. If t4 matches none
                ' of them, br11, unit_X and the cell keep their earlier values.
                If unit_1 = t4 Then
                    br11 = data_row12("mnumber")
                    unit_X = "1"
                    combin_color.Value = data_row12("trem25")
                ElseIf unit_2 = t4 Then
                    br11 = data_row12("trem10")
                    ' An empty secondary code falls back to the item's main number.
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                    unit_X = data_row12("sub1")
                    combin_color.Value = data_row12("trem28")
                ElseIf unit_3 = t4 Then
                    br11 = data_row12("trem11")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                    unit_X = data_row12("sub2")
                    combin_color.Value = data_row12("trem29")
                End If
                ' A bas28 value other than "0" replaces unit_X with trem27 whatever unit was
                ' chosen.
                If bas28 <> "0" Then
                    unit_X = data_row12("trem27")
                End If
                ' Val gives 0 for text that is not numeric, which makes percentage pricing return
                ' 0 further down.
                cost = Val(data_row12("trem35"))
                ' Each level reads one price column per unit. With pricing "0" the column is the
                ' price itself. With "1" it is a percentage markup on cost: cost 50 and column 20
                ' give 50 + 50*20/100 = 60. Any other pricing value leaves d_price as it was.
                If t3 = "مستهلك" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro6")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem17")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem23")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        ' With no positive cost a markup has no base, so the price is 0.
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "مفرق" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro5")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem16")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem22")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "تصدير" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro4")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem15")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem21")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro3")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem14")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem20")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro2")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem13")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem19")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "جملة" Then
                    If unit_1 = t4 Then
                        price_s = data_row12("pro1")
                    ElseIf unit_2 = t4 Then
                        price_s = data_row12("trem12")
                    ElseIf unit_3 = t4 Then
                        price_s = data_row12("trem18")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = price_s
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * price_s) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Then
                    ' Modify_table is applied three times in a row to the item's mcom value. The
                    ' result is used as the name of the table queried next.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Only cash-sale and credit-sale rows of unit t4 are taken, sorted by bdate
                    ' then orderz. The last row is therefore the latest sale, and its ppu becomes
                    ' the price.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' If the item has no such sale, the price is 0.
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Then
                    ' cost is read as the price of the first unit and is scaled for larger units.
                    ' For example, cost 2 with sub1 of 12 gives 24 for the second unit. If t4
                    ' matches no unit, d_price keeps its earlier value.
                    If unit_1 = t4 Then
                        d_price = cost
                    ElseIf unit_2 = t4 Then
                        d_price = cost * sub_1
                    ElseIf unit_3 = t4 Then
                        d_price = cost * sub_2
                    End If
                ElseIf t3 = "آخر شراء" Then
                    ' This works the same as the last-sale branch but over cash and credit
                    ' purchase rows, so it returns the latest purchase price.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Then
                    ' The query takes bill2 sale rows for account t2 whose ppu1 equals the item
                    ' name, sorted by bdate then orderz. The last row's lpay is the customer's
                    ' most recent price.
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
                        ' When the customer has no earlier sale, the fallback is the pro6 column
                        ' of the last item with this name. This ignores the unit and the pricing
                        ' mode.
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
                            d_price = "0"
                        End If
                    End If
                End If
                ' The price is divided by the number typed in TextBox1. For example, 150 with
                ' "1.5" gives 100. Empty or non-numeric text raises an exception, and the Catch
                ' turns that into a price of 0.
                d_price = d_price / TextBox1.Text.Trim
                ' Rounding is done by formatting with countn and converting back. If countn holds
                ' "0.00", then 12.346 becomes 12.35.
                d_price = CDbl(d_price.ToString(countn))
            Else
                ' This branch covers no matching item or more than one.
                d_price = "0"
            End If
        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item. The
            ' other fields keep what was set before the failure.
            d_price = 0
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2187")
        End Try
    End Sub
End Class
