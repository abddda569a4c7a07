' Computes the price of one item for a grid row and leaves the results in form fields rather than
' returning them. Get_price_un looks up the item in treetable1 by barcode and name. It picks a VAT
' rate by the invoice date and fills the row's two unit combo cells. It then prices the item by
' the requested category (a tier column, markup over cost, average cost, last sale or purchase, or
' the customer's last price), divides by TextBox1 and rounds. Callers read d_price, d_price_A,
' br11, unit_X, unt_us, Pvat and vat_k after the call, so their values belong to the most recent
' call only.
Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the chosen unit name (unite1, unite2 or unite3) of the row being priced.
    ''' </summary>
    Friend WithEvents Column4 As DataGridViewComboBoxColumn
    ''' <summary>
    ''' Receives the trem25, trem28 or trem29 value paired with the matched unit.
    ''' </summary>
    Friend WithEvents Column19 As DataGridViewComboBoxColumn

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
    ''' Barcode found for the matched unit, or empty when no barcode was passed in.
    ''' </summary>
    Dim br11 As String
    Dim da34 As Integer
    ''' <summary>
    ''' t1 is the item name, t2 the account, t3 the price category label, t4 the unit name, t5 the
    ''' barcode, t6 the unit as matched when close_lan is 2, and t7 the grid row index.
    ''' </summary>
    Public Sub Get_price_un(t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As Integer)
        Dim Unit1 As String
        Dim Unit2 As String
        Dim Unit3 As String
        Dim unit4 As String
        Dim unit5 As String
        Dim unit6 As String
        Dim sb2 As Decimal
        Dim sb3 As Decimal
        Try

            ' With no barcode there is nothing to look up, so the barcode is cleared, the price
            ' becomes 0 and no query runs.
            If t5 = Nothing Or t5 = "" Then
                br11 = ""
                d_price = "0"
                Exit Sub
            End If
            ' "Last sale customer" needs an account; without one it falls back to the general
            ' last-sale price for the unit.
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then
                t3 = "آخر بيع"

            End If

            ' AND binds tighter than OR, so a row matches when any of mnumber, trem10 or trem11
            ' equals the barcode and mname equals t1 in that same row.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' kk12 is the row count minus one, so pricing goes ahead only when exactly one item
            ' row matched; none or several lead to a price of 0.
            If kk12 = "0" Then

                data_row12 = data_set12.Tables(0).Rows(kk12)


                Unit1 = data_row12("unite1")
                Unit2 = data_row12("unite2")
                Unit3 = data_row12("unite3")
                unit4 = data_row12("trem25")
                unit5 = data_row12("trem28")
                unit6 = data_row12("trem29")
                sb2 = data_row12("sub1")
                sb3 = data_row12("sub2")
                ' The yyyy/MM/dd form makes the string comparisons below order by date when
                ' bas719, bas722 and bas725 share that form. Dates up to bas719 use trem61, then
                ' trem68, then trem69, and any later date takes trem70.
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

                ' The cells are cast to combo cells, so a non-combo cell at row t7 throws and ends
                ' in the catch with a price of 0.
                Dim dat1 As DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells("Column4")
                Dim dat2 As DataGridViewComboBoxCell = DataGridView1.Rows(t7).Cells("Column19")
                ' Modes 1 and 3 match the unit by its name in t4 against unite1 to unite3; mode 2
                ' matches t6 against trem25, trem28 and trem29.
                If close_lan = "1" Or close_lan = "3" Then
                    ' Each unit sets three values together: the barcode (trem10 or trem11, with
                    ' mnumber as fallback when blank), the unit factor (1, sub1 or sub2) and
                    ' unt_us as 1, 2 or 3. If no unit matches, all three keep their values from
                    ' the previous call.
                    If Unit1 = t4 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        dat1.Value = data_row12("unite1")
                        dat2.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf Unit2 = t4 Then
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        dat1.Value = data_row12("unite2")
                        dat2.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf Unit3 = t4 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        dat1.Value = data_row12("unite3")
                        dat2.Value = data_row12("trem29")
                        unt_us = "3"
                    End If
                ElseIf close_lan = "2" Then
                    If unit4 = t6 Then
                        br11 = data_row12("mnumber")
                        unit_X = "1"
                        dat1.Value = data_row12("unite1")
                        dat2.Value = data_row12("trem25")
                        unt_us = "1"
                    ElseIf unit5 = t6 Then
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        dat1.Value = data_row12("unite2")
                        dat2.Value = data_row12("trem28")
                        unt_us = "2"
                    ElseIf unit6 = t6 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        dat1.Value = data_row12("unite3")
                        dat2.Value = data_row12("trem29")
                        unt_us = "3"
                    End If
                End If
                ' Any bas28 other than "0" replaces the per-unit factor with the item's trem27,
                ' whichever unit matched.
                If bas28 <> "0" Then

                    unit_X = data_row12("trem27")
                End If

                ' Cost is the base for markup pricing and for the average-price category.
                cost = Val(data_row12("trem35"))
                Dim pa25 As Decimal


                ' This first pass always uses the pro6, trem17 and trem23 columns, the same ones
                ' as "Customer". If t4 matches no unit, pa25 stays 0.
                If Unit1 = t4 Then
                    pa25 = data_row12("pro6")
                ElseIf Unit2 = t4 Then
                    pa25 = data_row12("trem17")
                ElseIf (Unit3 = t4) Then
                    pa25 = data_row12("trem23")
                End If

                ' Pricing "0" means the column holds the price itself; "1" means it holds a
                ' percent markup on cost. For example, cost 50 with pa25 20 gives 50 + 50*20/100 =
                ' 60. A cost of 0 or less prices at 0, and any other pricing value leaves d_price
                ' as the previous call left it.
                If data_row12("pricing") = "0" Then
                    d_price = pa25
                ElseIf data_row12("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = cost + ((cost * pa25) / 100)
                    Else
                        d_price = "0"
                    End If
                End If
                ' d_price_A is taken from this first-pass price, before any category below
                ' replaces d_price. With d_price 60 and sdnshow 15 it is 60 + 60*15/100 = 69.00,
                ' rounded to two decimals through the N2 format.
                d_price_A = d_price + ((d_price * sdnshow) / 100)
                d_price_A = CDbl(d_price_A.ToString("N2"))
                ' Each tier reads its own column trio for units 1, 2 and 3 and then applies the
                ' same pricing rule. A category label matching none of the branches keeps the
                ' first-pass price.
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro6")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem17")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem23")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro5")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem16")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem22")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro4")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem15")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem21")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro3")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem14")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem20")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro2")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem13")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem19")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If Unit1 = t4 Then
                        pa25 = data_row12("pro1")
                    ElseIf Unit2 = t4 Then
                        pa25 = data_row12("trem12")
                    ElseIf (Unit3 = t4) Then
                        pa25 = data_row12("trem18")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = pa25
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * pa25) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then


                    ' The sales table name comes from the item's mcom value passed through
                    ' Modify_table three times. It is concatenated into the SQL, while the unit
                    ' stays a parameter.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"

                    ' Rows of either sale kind for unit t4 are ordered by bdate then orderz, so
                    ' the last row gives the latest sale's ppu; with no rows the price is 0.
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
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price scales the cost by the unit's factor. For example, cost 4 with
                    ' sub1 12 gives 48 for the second unit; an unmatched unit leaves d_price
                    ' unchanged.
                    If Unit1 = t4 Then
                        d_price = cost
                    ElseIf Unit2 = t4 Then
                        d_price = cost * sb2
                    ElseIf Unit3 = t4 Then
                        d_price = cost * sb3
                    End If
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then


                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"

                    ' This mirrors the last-sale lookup but uses the two purchase kinds, so the
                    ' price is the ppu of the latest purchase of this unit.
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
                    ' Finds this account's cash and credit sales of the item in bill2, matching
                    ' ppu1 to the item name, oldest first, and uses lpay from the last row.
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
                        ' With no sales to this customer, the price falls back to pro6 of the last
                        ' treetable1 row with this name, or 0 if there is none.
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
                ' Every category's price is divided by the number in TextBox1; for example, 48
                ' with "2" gives 24. An empty or zero entry throws, and the catch then sets the
                ' price to 0.
                d_price = d_price / TextBox1.Text.Trim()
                ' Rounds by formatting with countn and converting back, so the precision follows
                ' whatever format countn holds.
                d_price = CDbl(d_price.ToString(countn))

            Else
                ' Reached when the barcode and name matched no item row or more than one.
                d_price = "0"

            End If
        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub
    Dim strsql12 As String
    ''' <summary>
    ''' Units per selected unit: 1, sub1 or sub2, or trem27 when bas28 is set.
    ''' </summary>
    Dim unit_X As Decimal
    Dim d_price_A As Decimal

    ''' <summary>
    ''' The final price of the last call. Kept as a field, so branches that do not assign it carry
    ''' the earlier value forward.
    ''' </summary>
    Dim d_price As Decimal

End Class
