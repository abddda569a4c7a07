' Works out a unit price for one row of the invoice grid and leaves it in the form-level field
' d_price, together with br11, unit_X, unt_us, Pvat, vat_k and the two unit combo cells of that
' row. The item row comes from treetable1. The method then picks which of the item's three units
' is being sold and derives a cost: from composite components, from the latest row of the item's
' movement table, or from the stored trem35. A price is then chosen by the price-list label,
' divided by TextBox1 and rounded with countn. Nothing is returned, so callers read the shared
' fields after the call, and a failed run leaves whatever earlier calls set except d_price.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t5 is an item number or one of its unit numbers and t1 its name. t4 is a unit name and t6
    ''' the alternate unit name used when close_lan is "2". t3 is the price-list label, t2 an
    ''' account used only by the last-sale-to-customer list, and t7 the grid row index.
    ''' </summary>
    Public Sub Get_price_un(t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As Integer)
        Try
            Dim sub1, sub2, au, ppu_1 As Decimal
            Dim unit_one, unit_two, unit_three, s_name, s_name_old, s_name_new, name1 As String

            ' An empty item number clears br11 and d_price and returns before any query; unit_X,
            ' Pvat and the grid cells keep their previous values.
            If t5 = Nothing Or t5 = "" Then
                br11 = ""
                d_price = "0"
                Exit Sub
            End If
            ' With no account there is no customer history to search, so the customer-specific
            ' label falls through to the general last-sale branch further down.
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then t3 = "آخر بيع"
            ' AND binds tighter than OR, so this reads as three alternatives: the name must match,
            ' and t5 may equal the first, second or third unit number.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or " &
                  "trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"

            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so the test against "0" lets pricing go on only when
            ' exactly one row matched; no match (-1) or duplicates (1 or more) both reach the Else
            ' that sets d_price to 0.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' These reads convert implicitly to String or Decimal, so a DBNull in any of these
                ' columns throws and ends in the Catch.
                unit_one = data_row12("unite1")
                unit_two = data_row12("unite2")
                unit_three = data_row12("unite3")
                s_name = data_row12("trem25")
                s_name_old = data_row12("trem28")
                s_name_new = data_row12("trem29")
                sub1 = data_row12("sub1")
                sub2 = data_row12("sub2")

                ' The yyyy/MM/dd text sorts in date order, so when bas719, bas722 and bas725 use
                ' the same format the string comparisons choose the VAT column by period: up to
                ' bas719 uses trem61, then trem68, then trem69. The last condition is true for
                ' every value, so any later date takes trem70.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd") : If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12("trem70"))
                End If

                vat_k = Val(data_row12("trem62"))

                ' Both casts require those grid columns to be combo-box cells and t7 to be an
                ' existing row; otherwise the exception goes to the Catch.
                Dim uni_Rty As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(t7).Cells("Column4"), DataGridViewComboBoxCell)

                Dim uni_Rty2 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(t7).Cells("Column19"), DataGridViewComboBoxCell)

                ' Modes "1" and "3" identify the sold unit by its name t4 against unite1..3, and
                ' mode "2" by t6 against trem25, trem28, trem29. unit_X gets the conversion factor
                ' ("1", sub1 or sub2) and unt_us the unit position. If nothing matches, br11,
                ' unit_X and unt_us keep values from an earlier call.
                If close_lan = "1" Or close_lan = "3" Then
                    If unit_one = t4 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        uni_Rty.Value = data_row12("unite1")
                        uni_Rty2.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf unit_two = t4 Then
                        br11 = data_row12("trem10")
                        ' A second or third unit without its own number falls back to the item's
                        ' main number.
                        If br11 = "" Then br11 = data_row12("mnumber")
                        unit_X = data_row12("sub1")
                        uni_Rty.Value = data_row12("unite2")
                        uni_Rty2.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf unit_three = t4 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then br11 = data_row12("mnumber")
                        unit_X = data_row12("sub2")
                        uni_Rty.Value = data_row12("unite3")
                        uni_Rty2.Value = data_row12("trem29")
                        unt_us = "3"
                    End If
                ElseIf close_lan = "2" Then
                    If s_name = t6 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        uni_Rty.Value = data_row12("unite1")
                        uni_Rty2.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf s_name_old = t6 Then
                        br11 = data_row12("trem10")
                        If br11 = "" Then br11 = data_row12("mnumber")
                        unit_X = data_row12("sub1")
                        uni_Rty.Value = data_row12("unite2")
                        uni_Rty2.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf s_name_new = t6 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then br11 = data_row12("mnumber")
                        unit_X = data_row12("sub2")
                        uni_Rty.Value = data_row12("unite3")
                        uni_Rty2.Value = data_row12("trem29")
                        unt_us = "3"
                    End If
                End If
                ' Any bas28 other than "0" replaces the unit factor with trem27 whatever unit was
                ' matched.
                If bas28 <> "0" Then unit_X = data_row12("trem27")


                ' For a composite item (mchek "4"), cost is the sum over drarador009 components of
                ' component cost × taa06. For example, costs 2.5 and 4 with quantities 2 and 1
                ' give 9.
                If data_row12("mchek") = "4" Then
                    strSQL46 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                    data_adapter46.SelectCommand.Parameters.AddWithValue("@taa01", data_row12("mcom").ToString())
                    data_set46 = New DataSet()
                    data_adapter46.Fill(data_set46)
                    kk46 = data_set46.Tables(0).Rows.Count - 1
                    cost = 0
                    For i = 0 To kk46
                        data_row46 = data_set46.Tables(0).Rows(i)
                        ' The component's table name is built from taa05 and taa04 through
                        ' Modify_table; its result is used directly as a table name in the query.
                        name1 = Modify_table(data_row46("taa05") & "  -" & data_row46("taa04"))
                        name1 = Modify_table(name1)
                        name1 = Modify_table(name1)
                        Dim asd As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' Descending bdate then orderz with TOP 1 yields the latest row dated on
                        ' or before the invoice date, so mmed is the cost as of that date. A
                        ' component without such a row adds nothing.
                        strSQL47 = "select top 1 * from " & name1 & " where bdate <= @asd order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
                        data_adapter47.SelectCommand.Parameters.AddWithValue("@asd", asd)
                        data_set47 = New DataSet()
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            ppu_1 = Val(data_row47("mmed"))
                        Else
                            ppu_1 = 0
                        End If
                        cost = cost + ppu_1 * Val(data_row46("taa06"))
                    Next i
                ElseIf Lode_inv = "L" Then
                    ' With Lode_inv "L" the item's own cost is read as of the invoice date from
                    ' its movement table in the same way; otherwise the stored trem35 is used.
                    name1 = Modify_table(data_row12("mcom"))
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    Dim asd As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    strSQL47 = "select top 1 * from " & name1 & " where bdate <= @asd order by bdate DESC,orderz DESC"
                    data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
                    data_adapter47.SelectCommand.Parameters.AddWithValue("@asd", asd)
                    data_set47 = New DataSet()
                    data_adapter47.Fill(data_set47)
                    kk47 = data_set47.Tables(0).Rows.Count - 1
                    If kk47 >= 0 Then
                        data_row47 = data_set47.Tables(0).Rows(kk47)
                        cost = Val(data_row47("mmed"))
                    Else
                        cost = 0
                    End If
                Else
                    cost = Val(data_row12("trem35"))
                End If
                ' Cost is held per first unit and scaled up for larger units; for example a cost
                ' of 2 with sub1 = 12 gives 24 for the second unit. The match here always uses t4,
                ' even when close_lan "2" chose the unit by t6.
                If unit_one = t4 Then
                    cost = cost
                ElseIf unit_two = t4 Then
                    cost = cost * sub1
                ElseIf unit_three = t4 Then
                    cost = cost * sub2
                End If
                ' This default price uses the Customer columns, and it is what remains when t3
                ' matches none of the labels below.
                If unit_one = t4 Then
                    au = data_row12("pro6")
                ElseIf unit_two = t4 Then
                    au = data_row12("trem17")
                ElseIf unit_three = t4 Then
                    au = data_row12("trem23")
                End If
                ' With pricing "0", au is the price itself; with "1" it is a markup percent on
                ' cost. For example, cost 24 and au 25 give 24 + 24 × 25 / 100 = 30. A zero or
                ' negative cost gives 0, and any other pricing value leaves d_price from the
                ' previous call.
                If data_row12("pricing") = "0" Then
                    d_price = au
                ElseIf data_row12("pricing") = "1" Then
                    If cost > 0 Then
                        Dim bb01 As Decimal = cost
                        d_price = (bb01 + ((bb01 * au) / 100))
                    Else
                        d_price = "0"
                    End If
                End If

                'من هنا
                d_price_A = d_price + ((d_price * sdnshow) / 100)
                ' d_price_A is the default price raised by sdnshow percent and rounded to two
                ' decimals through its N2 text; for example 30 with sdnshow 10 gives 33. It is
                ' computed before t3 is examined, so the label below never changes it.
                d_price_A = CDbl(d_price_A.ToString("N2"))
                'إلى هنا

                If t3 = "مستهلك" Or t3 = "Customer" Then
                    ' Customer recomputes exactly the default value above.
                    If unit_one = t4 Then
                        au = data_row12("pro6")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem17")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem23")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If

                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    ' Each label, Arabic or English, selects its own column triple for the three
                    ' units, using the same pricing rule as the default. Retail uses
                    ' pro5/trem16/trem22, Export pro4/trem15/trem21, Distributor
                    ' pro3/trem14/trem20, Half wholesale pro2/trem13/trem19 and Wholesale
                    ' pro1/trem12/trem18.
                    If unit_one = t4 Then
                        au = data_row12("pro5")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem16")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem22")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If unit_one = t4 Then
                        au = data_row12("pro4")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem15")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem21")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If unit_one = t4 Then
                        au = data_row12("pro3")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem14")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem20")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If

                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If unit_one = t4 Then
                        au = data_row12("pro2")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem13")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem19")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If

                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If unit_one = t4 Then
                        au = data_row12("pro1")
                    ElseIf unit_two = t4 Then
                        au = data_row12("trem12")
                    ElseIf unit_three = t4 Then
                        au = data_row12("trem18")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = au
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            Dim bb01 As Decimal = cost
                            d_price = (bb01 + ((bb01 * au) / 100))
                        Else
                            d_price = "0"
                        End If
                    End If

                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    ' Last sale reads the item's movement table, named through Modify_table from
                    ' mcom, for cash or credit sale rows in the sold unit. Ascending bdate then
                    ' orderz makes the final row the most recent sale, and its ppu becomes the
                    ' price; with no such row the price is 0.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي" : k_name2 = "مبيع آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = @k_name1 and unite = @t4 or " &
                      "bkind = @k_name2 and unite = @t4 order by bdate,orderz"

                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@k_name1", k_name1)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@k_name2", k_name2)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price is the cost already scaled to the sold unit; if t4 matches no
                    ' unit, d_price keeps the default value.
                    If unit_one = t4 Then
                        d_price = cost
                    ElseIf unit_two = t4 Then
                        d_price = cost
                    ElseIf unit_three = t4 Then
                        d_price = cost
                    End If
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    ' Last purchase works like last sale but over the cash and credit purchase
                    ' kinds, so the price is the most recent purchase ppu in this unit.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي" : k_name2 = "شراء آجل"

                    strSQL13 = "select * from " & name2 & " where bkind = @k_name1 and unite = @t4 or " &
                      "bkind = @k_name2 and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@k_name1", k_name1)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@k_name2", k_name2)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then 'بدايات الاسعار الجديدة
                    ' bill2 rows for account t2 whose ppu1 equals the item name t1, in either sale
                    ' kind, are ordered so that the last one is the latest sale to this customer;
                    ' its lpay is the price. The unit is not filtered here.
                    query34 = "select * from bill2 where acount = @t2 and bkind = 'مبيع آجل' and ppu1 = @t1 or acount = " &
                        "@t2 and bkind ='مبيع نقدي' and ppu1 = @t1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34("lpay")
                    Else
                        ' Without customer history the price falls back to pro6, the first-unit
                        ' Customer price of the last treetable1 row with this name. No cost or
                        ' unit scaling is applied, and the price is 0 if the name is not found.
                        query34 = "select * from treetable1 where mname = @t1"
                        data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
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

                ' The chosen price is divided by the number in TextBox1; for example 30 with "1.5"
                ' gives 20. Text that cannot be converted to a number throws and ends in the Catch
                ' with d_price 0.
                d_price = d_price / TextBox1.Text.Trim

                ' The price is rounded by formatting it with the countn format string and
                ' converting the text back to a number; with a countn of "N2", 20.456 would become
                ' 20.46.
                d_price = CDbl(d_price.ToString(countn))
            Else
                ' Reached when the lookup found no row or more than one; the unit fields and grid
                ' cells are left untouched.
                d_price = "0"
            End If

        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item. The
            ' other fields keep what was set before the failure.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try

    End Sub
End Class
