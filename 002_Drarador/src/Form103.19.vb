' Works out the unit price of one item line on the invoice grid and leaves it in form-level fields
' rather than returning it. The item is looked up in treetable1 by its number or per-unit barcode
' (t5) and its name (t1). The matching unit, compared through t4 or t6 depending on close_lan,
' sets the barcode, the conversion factor and the grid row's two unit cells. A cost is then taken
' from component rows, from the item's latest movement as of DateTimePicker1, or from a stored
' column, and scaled to the unit. The price level named in t3 picks a fixed price, a markup on
' cost, or a past sale or purchase price, and that price is divided by TextBox1 and rounded.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.Common
Imports System.Management

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t1 is matched against mname, t2 is the account, t3 the price level, t4 and t6 the unit names
    ''' compared under close_lan, t5 the item number or barcode, and t7 the DataGridView1 row whose
    ''' unit cells are filled. Results land in shared fields: d_price, d_price_A, br11, unit_X,
    ''' unt_us, Pvat, vat_k and cost.
    ''' </summary>
    Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer)
        Dim unit1 As String
        Dim unit2 As String
        Dim unit3 As String
        Dim unite As String
        Dim unite3 As String
        Dim unite22 As String
        Dim m_sub1 As Decimal
        Dim m_sub2 As Decimal


        Try

            ' An empty item number means there is nothing to price, so the barcode is cleared and
            ' the price is 0 before any query runs.
            If t5 = Nothing Or t5 = "" Then

                br11 = ""
                d_price = "0"
                Exit Sub

            End If
            ' With no account in t2 there is no customer history, so the general last sale is
            ' used.
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then

                t3 = "آخر بيع"

            End If
            ' AND binds tighter than OR, so a row matches when t5 equals any one of mnumber,
            ' trem10 or trem11 and the name is t1. For example, a second-unit barcode stored in
            ' trem10 finds the same item as its base number.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so it is -1 when nothing matches and 0 for exactly one
            ' row.
            kk12 = data_set12.Tables(0).Rows.Count - 1

            ' Only a single match is priced; no match, or a number and name pair that hits several
            ' rows, falls to the Else and gives 0.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' A DBNull in any of these columns cannot convert to String or Decimal, so it ends
                ' in the Catch with a price of 0.
                unit1 = data_row12("unite1")
                unit2 = data_row12("unite2")
                unit3 = data_row12("unite3")
                unite = data_row12("trem25")
                unite22 = data_row12("trem28")
                unite3 = data_row12("trem29")
                ' sub1 and sub2 multiply the base cost for the second and third unit, and they
                ' become unit_X when those units are chosen.
                m_sub1 = data_row12("sub1")
                m_sub2 = data_row12("sub2")

                ' The yyyy/MM/dd format makes string comparison follow calendar order when the
                ' bas719, bas722 and bas725 thresholds use the same format. The first threshold on
                ' or after the invoice date picks the VAT column; for example, a date past bas719
                ' but not past bas722 uses trem68.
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


                ' Column4 and Column19 of the target row are combo cells. They receive the chosen
                ' unit's name from unite1-3 and from trem25, trem28 or trem29 respectively.
                Dim cell15 As Windows.Forms.DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells.Item("Column4")
                Dim cell19 As Windows.Forms.DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells.Item("Column19")

                ' close_lan decides which names are compared: modes 1 and 3 match t4 against
                ' unite1-3, and mode 2 matches t6 against trem25, trem28 and trem29. If no unit
                ' matches, br11, unit_X, unt_us and the cells keep their earlier values.
                If close_lan = "1" Or close_lan = "3" Then
                    If unit1 = t4 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        cell15.Value = data_row12("unite1")
                        cell19.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf unit2 = t4 Then
                        ' The second unit's own barcode is in trem10; when it is blank, the base
                        ' number is used instead, and the third unit does the same with trem11.
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        cell15.Value = data_row12("unite2")
                        cell19.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf unit3 = t4 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        cell15.Value = data_row12("unite3")
                        cell19.Value = data_row12("trem29")
                        unt_us = "3"
                    End If

                ElseIf close_lan = "2" Then
                    If unite = t6 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        cell15.Value = data_row12("unite1")
                        cell19.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf unite22 = t6 Then
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        cell15.Value = data_row12("unite2")
                        cell19.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf unite3 = t6 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        cell15.Value = data_row12("unite3")
                        cell19.Value = data_row12("trem29")
                        unt_us = "3"
                    End If


                End If

                ' When bas28 is not "0", the factor in trem27 replaces the unit-derived unit_X,
                ' whichever unit was matched.
                If bas28 <> "0" Then
                    unit_X = CDec(data_row12("trem27"))
                End If

                ' For items with mchek "4", cost is the sum over drarador009 rows of the latest mmed
                ' times taa06. Example: mmed 2.50 × 2 plus 4.00 × 1 gives 9.00.
                If data_row12("mchek") = "4" Then

                    strSQL46 = "select * from drarador009 where taa01 = @mcom"
                    data_adapter46 = New SqlClient.SqlDataAdapter(strSQL46, CSUD)
                    data_adapter46.SelectCommand.Parameters.AddWithValue("@mcom", data_row12("mcom").ToString())
                    data_set46 = New DataSet
                    data_adapter46.Fill(data_set46)
                    kk46 = data_set46.Tables(0).Rows.Count - 1

                    ' An item with no drarador009 rows gives kk46 = -1, so the loop body never
                    ' runs and the cost stays 0.
                    cost = 0
                    Dim dd26 As Integer = "0"
                    Dim dd46 As Integer = kk46
                    Do Until dd26 > dd46
                        data_row46 = data_set46.Tables(0).Rows(dd26)
                        Dim m_med As Decimal
                        ' Each component's movement table name is built from taa05, two spaces, a
                        ' dash and taa04, then passed through Modify_table three times, the same
                        ' treatment the item's own table gets further down.
                        Dim PI_Table As String = Modify_table(data_row46("taa05") & "  -" & data_row46("taa04"))
                        PI_Table = Modify_table(PI_Table)
                        PI_Table = Modify_table(PI_Table)
                        Dim date_cost As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' Sorting by bdate and then orderz, both descending, with top 1 returns
                        ' the newest movement on or before the invoice date. Among several entries
                        ' on the same day, the highest orderz wins.
                        strSQL47 = "select top 1 * from " & PI_Table & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
                        data_adapter47.SelectCommand.Parameters.AddWithValue("@bdate", date_cost)
                        data_set47 = New DataSet
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            m_med = Val(data_row47("mmed"))
                        Else
                            m_med = "0"
                        End If
                        cost = cost + (m_med * Val(data_row46("taa06")))


                        dd26 = dd26 + 1
                    Loop


                Else
                    ' With Lode_inv "L", the cost is the mmed of the item's own latest movement up
                    ' to the invoice date; otherwise the stored trem35 value is used without a
                    ' query.
                    If Lode_inv = "L" Then

                        Dim PI_Table As String = Modify_table(data_row12("mcom"))
                        PI_Table = Modify_table(PI_Table)
                        PI_Table = Modify_table(PI_Table)
                        Dim date_cost As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        strSQL47 = "select top 1 * from " & PI_Table & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
                        data_adapter47.SelectCommand.Parameters.AddWithValue("@bdate", date_cost)
                        data_set47 = New DataSet
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            cost = Val(data_row47("mmed"))
                        Else
                            cost = "0"
                        End If


                    Else
                        cost = Val(data_row12("trem35"))

                    End If
                End If

                ' The cost so far is per base unit and is scaled here to the chosen unit t4; for
                ' example, a cost of 1.50 with sub1 = 12 gives 18.00 for the second unit. A t4
                ' that matches no unit leaves the cost unscaled.
                If unit1 = t4 Then
                    cost = cost
                ElseIf unit2 = t4 Then
                    cost = cost * m_sub1
                ElseIf unit3 = t4 Then
                    cost = cost * m_sub2
                End If

                ' The consumer columns pro6, trem17 and trem23 give the default price. That price
                ' stands whenever t3 names none of the levels below, and it is also the base of
                ' d_price_A.
                Dim pric0 As Decimal
                If unit1 = t4 Then
                    pric0 = data_row12("pro6")
                ElseIf unit2 = t4 Then
                    pric0 = data_row12("trem17")
                ElseIf unit3 = t4 Then
                    pric0 = data_row12("trem23")
                End If

                ' pricing "0" takes the column as a fixed price, while pricing "1" reads it as a
                ' markup percent on cost. For example, a cost of 18.00 with 25 gives 18 + 4.50 =
                ' 22.50. A markup item with no positive cost is priced 0.
                If data_row12("pricing") = "0" Then

                    d_price = pric0

                ElseIf data_row12("pricing") = "1" Then

                    If cost > "0" Then
                        d_price = cost + ((cost * pric0) / 100)
                    Else
                        d_price = "0"
                    End If

                End If
                ' d_price_A adds sdnshow percent to the consumer price and keeps two decimals; for
                ' example, 22.50 with sdnshow 10 gives 24.75. It is computed before t3 is applied,
                ' so the level chosen below never changes it.
                d_price_A = d_price + (d_price * sdnshow) / 100
                d_price_A = CDbl(d_price_A.ToString("N2"))


                ' Each price level reads its own three columns for the first, second and third
                ' unit and then applies the same fixed-or-markup rule. Customer uses
                ' pro6/trem17/trem23, Retail pro5/trem16/trem22, Export pro4/trem15/trem21,
                ' Distributor pro3/trem14/trem20, Half wholesale pro2/trem13/trem19 and Wholesale
                ' pro1/trem12/trem18.
                If t3 = "مستهلك" Or t3 = "Customer" Then

                    If unit1 = t4 Then
                        pric0 = data_row12("pro6")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem17")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem23")
                    End If

                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If unit1 = t4 Then
                        pric0 = data_row12("pro5")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem16")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem22")
                    End If
                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "تصدير" Or t3 = "Export" Then

                    If unit1 = t4 Then
                        pric0 = data_row12("pro4")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem15")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem21")
                    End If
                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "موزع" Or t3 = "Distributor" Then

                    If unit1 = t4 Then
                        pric0 = data_row12("pro3")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem14")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem20")
                    End If

                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then

                    If unit1 = t4 Then
                        pric0 = data_row12("pro2")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem13")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem19")
                    End If

                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then

                    If unit1 = t4 Then
                        pric0 = data_row12("pro1")
                    ElseIf unit2 = t4 Then
                        pric0 = data_row12("trem12")
                    ElseIf unit3 = t4 Then
                        pric0 = data_row12("trem18")
                    End If
                    If data_row12("pricing") = "0" Then

                        d_price = pric0

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + ((cost * pric0) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If

                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Only rows of the two sale kinds in the chosen unit t4 count. The ascending
                    ' sort on bdate and orderz puts the most recent row at index kk13, and its ppu
                    ' becomes the price; with no matching sale the price is 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@unite", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then

                        d_price = "0"

                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If

                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then


                    ' The average price is the cost worked out above, already scaled to the unit.
                    ' A t4 that matches no unit leaves the consumer price in place.
                    If unit1 = t4 Then
                        d_price = cost
                    ElseIf unit2 = t4 Then
                        d_price = cost
                    ElseIf unit3 = t4 Then
                        d_price = cost
                    End If

                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    ' This works like the last-sale lookup but reads the two purchase kinds, so
                    ' the price is the newest purchase ppu in unit t4.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@unite", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then

                        d_price = "0"

                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If


                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then

                    ' bill2 rows for this account and item name (ppu1 = t1) of either sale kind
                    ' are sorted oldest first, so the last row holds the latest lpay charged to
                    ' this customer. Unlike the other history lookups, this one does not filter by
                    ' unit.
                    query34 = "select * from bill2 where acount = @acount and bkind = 'مبيع آجل' and ppu1 = @ppu1 or acount = @acount and bkind ='مبيع نقدي' and ppu1 = @ppu1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@ppu1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34("lpay")
                    Else
                        ' When this customer has no such sale, the price is the first-unit
                        ' consumer price pro6 from the last treetable1 row with this name,
                        ' whatever unit t4 is.
                        query34 = "select * from treetable1 where mname = @mname"
                        data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                        data_adapter34.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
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

                ' The price is divided by the number in TextBox1, so 22.50 / 1.5 gives 15.00, and
                ' then rounded with the format string in countn. Text that cannot convert to a
                ' number raises an exception, which the Catch handles.
                d_price = d_price / TextBox1.Text.Trim
                d_price = CDbl(d_price.ToString(countn))

            Else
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
