' Looks up one stock item for a grid row and works out its unit price for a chosen pricing mode,
' leaving the results in form fields instead of returning them. Get_price_un reads the item record
' from treetable1, decides which of the item's three units is meant, and writes that unit's name
' and kind into the row's Column4 and Column19 combo cells. It picks a VAT rate from the date in
' DateTimePicker1. It then builds a base price, a surcharged copy in d_price_A, and the final
' price for the requested mode, taken from the item's price columns, its cost, or the latest
' matching transaction. The final price is divided by the number in TextBox1 and rounded with the
' countn format, and each call overwrites the shared fields it reaches, so they describe the last
' row priced.
Imports System.Data.SqlClient
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo column that receives the name of the chosen unit (unite1, unite2 or unite3) for the
    ''' priced row.
    ''' </summary>
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Combo column that receives the kind value (trem25, trem28 or trem29) belonging to the chosen
    ''' unit.
    ''' </summary>
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewComboBoxColumn

    Dim sql_connection34 As SqlConnection
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_row34 As DataRow
    Dim data_row12 As DataRow
    Dim kk34 As Integer
    Dim kk12 As Integer
    Dim strSQL13 As String
    Dim cost As Decimal
    Dim vat_k As Integer
    Dim query34 As String
    Dim k_name1 As String
    Dim k_name2 As String
    ''' <summary>
    ''' Code of the chosen unit, taken from mnumber, trem10 or trem11, with empty trem10 or trem11
    ''' falling back to mnumber; set to empty when no item code is given.
    ''' </summary>
    Dim br11 As String
    Dim da34 As Integer
    Dim strsql12 As String
    ''' <summary>
    ''' Quantity factor of the chosen unit: 1 for the first unit, sub1 or sub2 for the second and
    ''' third, replaced by trem27 whenever bas28 is not "0".
    ''' </summary>
    Dim unit_X As Decimal
    ''' <summary>
    ''' Main result of Get_price_un; 0 when no code is given, the item is not matched exactly once,
    ''' or any step throws.
    ''' </summary>
    Dim d_price As Decimal
    ''' <summary>
    ''' Base price plus the sdnshow percentage, rounded to two decimals.
    ''' </summary>
    Dim d_price_A As Decimal

    ''' <summary>
    ''' t1 is matched against mname, t2 against an account, t3 selects the pricing mode by its
    ''' Arabic or English label, t4 names a unit, t5 is matched against mnumber, trem10 or trem11,
    ''' t6 is matched against the unit kinds, and t7 is the DataGridView1 row index.
    ''' </summary>
    Public Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                            ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer)


        Dim un1, un2, un3, kind_p As String
        Dim sub1, sub2 As Decimal

        Try
            ' With no item code nothing is looked up: the price is 0 and br11 is cleared, while
            ' unit_X, d_price_A and the grid cells keep their earlier values.
            If t5 = Nothing Or t5 = "" Then
                br11 = ""
                d_price = "0"
            Else
                ' Without an account there is no customer history to search, so the
                ' customer-specific mode falls back to the item's plain last-sale mode handled
                ' further down.
                If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then
                    t3 = "آخر بيع"
                End If

                ' AND binds tighter than OR here, so a row matches when any of mnumber, trem10 or
                ' trem11 equals t5 and mname equals t1 in the same row.
                strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
                data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                ' kk12 is the row count minus one, so this holds only for exactly one match; no
                ' match gives -1 and two matches give 1, and both fall through to a price of 0.
                If kk12 = "0" Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)

                    un1 = data_row12("unite1")
                    un2 = data_row12("unite2")
                    un3 = data_row12("unite3")
                    kind_p = data_row12("trem25")
                    Dim kind_p2 As String = data_row12("trem28")
                    Dim kind_p3 As String = data_row12("trem29")
                    sub1 = data_row12("sub1")
                    sub2 = data_row12("sub2")

                    ' The year-first format makes text comparison follow date order, so the first
                    ' threshold the date does not pass decides which VAT column applies.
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

                    Dim cellC4 As DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells("Column4")
                    Dim cellC19 As DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells("Column19")
                    ' Modes "1" and "3" identify the unit by its name in t4, mode "2" by its kind
                    ' in t6; if nothing matches, the cells, br11, unit_X and unt_us keep their
                    ' earlier values.
                    If close_lan = "1" Or close_lan = "3" Then
                        If un1 = t4 Then
                            br11 = data_row12("mnumber")
                            unit_X = "1"
                            cellC4.Value = data_row12("unite1")
                            cellC19.Value = data_row12("trem25")
                            unt_us = "1"
                        ElseIf un2 = t4 Then
                            br11 = data_row12("trem10")
                            ' An empty second-unit code means that unit has no code of its own, so
                            ' the item's main code is used instead.
                            If br11 = "" Then
                                br11 = data_row12("mnumber")
                            End If
                            unit_X = data_row12("sub1")

                            cellC4.Value = data_row12("unite2")
                            cellC19.Value = data_row12("trem28")
                            unt_us = "2"
                        ElseIf un3 = t4 Then
                            br11 = data_row12("trem11")
                            If br11 = "" Then
                                br11 = data_row12("mnumber")
                            End If
                            unit_X = data_row12("sub2")
                            cellC4.Value = data_row12("unite3")
                            cellC19.Value = data_row12("trem29")
                            unt_us = "3"
                        End If
                    ElseIf close_lan = "2" Then
                        If kind_p = t6 Then
                            br11 = data_row12("mnumber")
                            unit_X = "1"

                            cellC4.Value = data_row12("unite1")
                            cellC19.Value = data_row12("trem25")
                            unt_us = "1"
                        ElseIf kind_p2 = t6 Then
                            br11 = data_row12("trem10")
                            If br11 = "" Then
                                br11 = data_row12("mnumber")
                            End If
                            unit_X = data_row12("sub1")
                            cellC4.Value = data_row12("unite2")
                            cellC19.Value = data_row12("trem28")
                            unt_us = "2"
                        ElseIf kind_p3 = t6 Then
                            br11 = data_row12("trem11")
                            If br11 = "" Then
                                br11 = data_row12("mnumber")
                            End If
                            unit_X = data_row12("sub2")
                            cellC4.Value = data_row12("unite3")
                            cellC19.Value = data_row12("trem29")
                            unt_us = "3"
                        End If
                    End If


                    ' When bas28 is set, the per-unit factor chosen above is replaced by the
                    ' item's trem27 value.
                    If bas28 <> "0" Then
                        unit_X = data_row12("trem27")
                    End If


                    cost = Val(data_row12("trem35"))
                    Dim price As Decimal

                    ' The first pass always reads the pro6, trem17 and trem23 columns, the same
                    ' ones used by the Customer mode, and price stays 0 when t4 matches no unit.
                    If un1 = t4 Then
                        price = data_row12("pro6")
                    ElseIf un2 = t4 Then
                        price = data_row12("trem17")
                    ElseIf un3 = t4 Then
                        price = data_row12("trem23")
                    End If

                    ' Pricing "0" uses the column as a ready price; pricing "1" treats it as a
                    ' markup percent on cost, so cost 20 and value 25 give 20 + 20*25/100 = 25.
                    ' Any other pricing value leaves d_price unchanged.
                    If data_row12("pricing") = "0" Then
                        d_price = price

                    ElseIf data_row12("pricing") = "1" Then

                        If cost > "0" Then
                            d_price = cost + (cost * price / 100)
                        Else
                            d_price = "0"
                        End If

                    End If
                    ' Worked from the first-pass price only, so the mode chosen below never
                    ' changes it: d_price 25 with sdnshow 10 gives 25 + 250/100 = 27.5.
                    d_price_A = d_price + (d_price * sdnshow) / 100
                    d_price_A = CDbl(d_price_A.ToString("N2"))
                    ' Each mode repeats the first pass with its own three price columns; a label
                    ' matching no mode keeps the first-pass price.
                    If t3 = "مستهلك" Or t3 = "Customer" Then

                        If un1 = t4 Then
                            price = data_row12("pro6")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem17")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem23")
                        End If

                        If data_row12("pricing") = "0" Then
                            d_price = price

                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If
                        End If


                    ElseIf t3 = "مفرق" Or t3 = "Retail" Then

                        If un1 = t4 Then
                            price = data_row12("pro5")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem16")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem22")
                        End If


                        If data_row12("pricing") = "0" Then
                            d_price = price
                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If

                        End If

                    ElseIf t3 = "تصدير" Or t3 = "Export" Then

                        If un1 = t4 Then
                            price = data_row12("pro4")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem15")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem21")
                        End If

                        If data_row12("pricing") = "0" Then
                            d_price = price
                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If

                        End If

                    ElseIf t3 = "موزع" Or t3 = "Distributor" Then

                        If un1 = t4 Then
                            price = data_row12("pro3")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem14")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem20")
                        End If

                        If data_row12("pricing") = "0" Then
                            d_price = price
                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If

                        End If

                    ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then

                        If un1 = t4 Then
                            price = data_row12("pro2")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem13")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem19")
                        End If

                        If data_row12("pricing") = "0" Then
                            d_price = price
                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If

                        End If


                    ElseIf t3 = "جملة" Or t3 = "Wholesale" Then

                        If un1 = t4 Then
                            price = data_row12("pro1")
                        ElseIf un2 = t4 Then
                            price = data_row12("trem12")
                        ElseIf un3 = t4 Then
                            price = data_row12("trem18")
                        End If

                        If data_row12("pricing") = "0" Then
                            d_price = price
                        ElseIf data_row12("pricing") = "1" Then

                            If cost > "0" Then
                                d_price = cost + (cost * price / 100)
                            Else
                                d_price = "0"
                            End If
                        End If

                    ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then

                        ' The history table name comes from the item's mcom value after three
                        ' passes through Modify_table, and it is placed into the query text
                        ' directly, while the unit stays a parameter.
                        name2 = Modify_table(data_row12("mcom"))
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)

                        k_name1 = "مبيع نقدي"

                        k_name2 = "مبيع آجل"

                        strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                        data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        ' Rows are sorted by bdate and then orderz, so the last row is the latest
                        ' sale of this unit and its ppu becomes the price; no rows give 0.
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        If kk13 < 0 Then
                            d_price = "0"
                        Else
                            data_row13 = data_set13.Tables(0).Rows(kk13)
                            d_price = data_row13("ppu")
                        End If

                    ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then

                        ' Cost is held per first unit, so larger units scale it by their factor:
                        ' cost 2 with sub1 12 gives 24 for the second unit. An unmatched unit
                        ' keeps the first-pass price.
                        If un1 = t4 Then

                            d_price = cost
                        ElseIf un2 = t4 Then
                            d_price = (cost * sub1)
                        ElseIf un3 = t4 Then
                            d_price = (cost * sub2)
                        End If

                    ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then

                        name2 = Modify_table(data_row12("mcom"))
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)

                        k_name1 = "شراء نقدي"
                        k_name2 = "شراء آجل"

                        ' Same lookup as the last-sale mode, but over the two purchase kinds, so
                        ' the latest purchase price of this unit is used.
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
                    ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then


                        ' Searches bill2 for this account's sales of the item, and the lpay of the
                        ' latest row becomes the price.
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
                            ' With no earlier sale to this account, the item's pro6 price from its
                            ' last treetable1 row by name is used, or 0 when the name is not
                            ' found.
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


                    ' The text of TextBox1 is converted to a number first: "2" turns 25 into 12.5,
                    ' while empty, non-numeric or zero text throws and reaches the handler below.
                    d_price = d_price / TextBox1.Text.Trim()
                    ' Rounds the final price with the countn format string and converts it back to
                    ' a number.
                    d_price = CDbl(d_price.ToString(countn))

                Else

                    ' Reached when the item code and name match no row or more than one row.
                    d_price = "0"

                End If 'end If kk12 = "0" Then

            End If 'end If t5 = Nothing

        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item. The
            ' other fields keep what was set before the failure.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub 'enddGet_price_un


End Class
