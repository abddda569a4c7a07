' Looks up an item's price for a chosen price type and leaves it in the form field d_price, after
' dividing it by the number in TextBox1 and reformatting it with countn. Get_price finds the item
' in treetable1 by any of three code columns and reads its cost. It picks a VAT rate column by
' comparing DateTimePicker1's date with bas719, bas722 and bas725. It then takes the price from
' the item row, from the item's own movement table, or from the customer's history in bill2.
' Results are kept in form fields, not returned, so callers read d_price, cost, Pvat and vat_k
' after the call.
Imports System.Data.SqlClient
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    Private sql_connection34 As SqlConnection
    Public data_adapter34 As SqlDataAdapter
    Public data_row34 As DataRow
    Public query34 As String
    Public kk34 As Integer
    Public cost As Decimal
    Public datese_vat As String
    Public vat_k As Integer
    Dim name2 As String
    Dim k_name1 As String
    Dim k_name2 As String
    ''' <summary>
    ''' d_price holds the method's result; Pvat holds the VAT rate chosen by date band.
    ''' </summary>
    Dim d_price, Pvat As Decimal
    Dim strsql12 As String
    ''' <summary>
    ''' t1 is the item code, matched against mnumber, trem10 and trem11 and against bill2.ppu1. t2
    ''' is the customer account, t3 the price type, and t5 the unit used for the last purchase.
    ''' </summary>
    Public Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t5 As String)
        Try
            ' With no customer given, a request for the customer's last sale price is served as
            ' the item's general last sale.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Then
                t3 = "آخر بيع"
            End If

            strsql12 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", t1)

            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is the row count minus one, so this branch runs only when exactly one item
            ' matches; no match or several matches give 0 at the Else.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                cost = Val(data_row12("trem35"))
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' The date is formatted yyyy/MM/dd, so a string comparison follows calendar order
                ' as long as the bas values share that format.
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
                If t3 = "مستهلك" Then
                    ' Pricing "0" means the pro column holds a fixed price, and "1" means it holds
                    ' a markup percent on cost. For example, cost 80 and pro6 25 give 80 +
                    ' 80*25/100 = 100, while a zero or negative cost gives 0. Any other pricing
                    ' value leaves d_price as an earlier call left it.
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro6")) / 100
                        Else
                            d_price = 0
                        End If

                    End If
                ElseIf t3 = "مفرق" Then
                    ' Same rule with pro5; the types that follow use pro4, pro3, pro2 and pro1 in
                    ' turn.
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro5")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro5")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "تصدير" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro4")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "موزع" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro3")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro2")) / 100
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "جملة" Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12("pro1")) / 100
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "آخر بيع" Then
                    ' The item's movement table name comes from mcom, passed three times through
                    ' Modify_table.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Ascending order by bdate and then orderz leaves the most recent cash or
                    ' credit sale in the last row, which is read below.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)

                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)

                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Then
                    ' The average price is the item's trem35 cost.
                    d_price = cost

                ElseIf t3 = "آخر شراء" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' And binds tighter than Or, so only i5 or i6 rows in unit t5 qualify;
                    ' descending order with top 1 returns the latest one.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i5' and unite = @t5 or mat11 = 'i6' and unite = @t5 order by bdate DESC ,orderz DESC"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t5", t5)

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
                    ' This finds the customer's credit or cash sales of this item; ascending order
                    ' leaves the latest sale last, and its lpay becomes the price.
                    query34 = "select * from bill2 where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = @t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlClient.SqlConnection(CSUD)
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", t2)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", t1)
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        d_price = data_row34("lpay")
                    Else
                        ' No earlier sale to this customer: the item's pro6 as it stands, whatever its pricing mode.
                        d_price = data_row12("pro6")
                    End If
                End If
                ' Every found price is divided by TextBox1, so 100 with "4" gives 25. A blank,
                ' non-numeric or zero entry ends in an exception that the Catch handles.
                d_price = Convert.ToDouble(d_price) / CDbl(TextBox1.Text.Trim)
                ' The round trip through the countn format string sets how many decimals are kept.
                d_price = CDbl(d_price.ToString(countn))

            Else
                d_price = 0
            End If
        Catch ex As Exception
            ' The message is shown, and d_price is set to 0.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5252")
        End Try
    End Sub

End Class
