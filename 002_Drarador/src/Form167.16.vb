' Computes a selling price for one item on one grid row and leaves it in the shared field d_price
' rather than returning it. The item is found in treetable1 by name and by any of its three
' barcode columns, and the unit being sold is identified. The method then writes the unit's
' barcode, factor and index into br11, unit_X and unt_us, puts the unit names into two combo cells
' of row t7, and sets the VAT fields Pvat and vat_k and the field cost. The price comes from a
' price-level column, the last matching sale or purchase, the average cost, or the customer's last
' sale, and is then divided by TextBox1's value and rounded.
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t4 is compared with unite1..unite3 and t6 with trem25, trem28 and trem29, depending on
    ''' close_lan. t1 is the item name, t2 the account for customer-specific pricing, t3 the
    ''' price-level label and t5 the barcode used for the lookup.
    ''' </summary>
    Public Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer)

        Try
            Dim par1, par2, par3, par4, par5, par6 As String
            Dim sub1, sub2, dprice As Decimal
            ' With no barcode nothing is queried: br11 is cleared and the price is reported as
            ' "0".
            If t5 = vbNullString Or t5 = "" Then
                br11 = ""
                d_price = "0"
                Exit Sub
            End If


            ' The customer-specific level needs an account in t2, so without one it falls back to
            ' the general last-sale level.
            If t2 = "" And (t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer") Then
                t3 = "آخر بيع"
            End If

            ' AND binds tighter than OR, so a row matches when any of mnumber, trem10 or trem11
            ' equals the barcode and the name equals t1.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the index of the last row, so 0 means exactly one row matched.
            kk12 = data_set12.Tables(0).Rows.Count - 1

            ' Only a single unambiguous match is priced. No rows or several rows go to the Else
            ' branch, which sets d_price to "0".
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                par1 = data_row12("unite1")
                par2 = data_row12("unite2")
                par3 = data_row12("unite3")
                par4 = data_row12("trem25")
                par5 = data_row12("trem28")
                par6 = data_row12("trem29")
                sub1 = data_row12("sub1")
                sub2 = data_row12("sub2")
                ' The date is formatted as yyyy/MM/dd and compared as text with the cut-offs
                ' bas719, bas722 and bas725, so text order matches date order. The first cut-off
                ' on or after the date picks trem61, trem68 or trem69, and any later date takes
                ' trem70.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf datese_vat <> bas728 Or (datese_vat = bas728) Then
                    Pvat = Val(data_row12("trem70"))
                End If

                vat_k = Val(data_row12("trem62"))

                ' Both cells must be combo cells. Otherwise DirectCast throws, and the Catch block
                ' reports the error and zeroes the price.
                Dim cnumber3 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(t7).Cells("Column4"), DataGridViewComboBoxCell)
                Dim cnumber4 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(t7).Cells("Column19"), DataGridViewComboBoxCell)
                ' Modes "1" and "3" identify the unit by t4 and mode "2" by t6. Any other value,
                ' or a unit that matches none of the three, leaves br11, unit_X, unt_us and the
                ' combo cells untouched.
                If close_lan = "1" Or close_lan = "3" Then

                    If par1 = t4 Then
                        br11 = data_row12("mnumber")
                        unit_X = 1
                        cnumber3.Value = data_row12("unite1")
                        cnumber4.Value = data_row12("trem25")
                        unt_us = 1
                    ElseIf par2 = t4 Then
                        ' The second and third units use their own barcode columns, trem10 and
                        ' trem11, and fall back to the main mnumber when those are blank. Their
                        ' factors are sub1 and sub2, while the base unit's factor is 1.
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        cnumber3.Value = data_row12("unite2")
                        cnumber4.Value = data_row12("trem28")
                        unt_us = 2
                    ElseIf par3 = t4 Then
                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        cnumber3.Value = data_row12("unite3")
                        cnumber4.Value = data_row12("trem29")
                        unt_us = 3
                    End If
                ElseIf close_lan = "2" Then
                    If par4 = t6 Then
                        br11 = data_row12("mnumber")
                        unit_X = 1
                        cnumber3.Value = data_row12("unite1")
                        cnumber4.Value = data_row12("trem25")
                        unt_us = 1
                    ElseIf par5 = t6 Then
                        br11 = data_row12("trem10")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub1")
                        cnumber3.Value = data_row12("unite2")
                        cnumber4.Value = data_row12("trem28")
                        unt_us = 2
                    ElseIf par6 = t6 Then

                        br11 = data_row12("trem11")
                        If br11 = "" Then
                            br11 = data_row12("mnumber")
                        End If
                        unit_X = data_row12("sub2")
                        cnumber3.Value = data_row12("unite3")
                        cnumber4.Value = data_row12("trem29")
                        unt_us = 3
                    End If
                End If
                ' When bas28 is not "0", trem27 replaces whichever unit factor was chosen above.
                If bas28 <> "0" Then
                    unit_X = data_row12("trem27")
                End If
                ' Val turns a non-numeric trem35 into 0, and a zero cost zeroes every markup-based
                ' price below.
                cost = Val(data_row12("trem35"))
                ' This first price uses the pro6/trem17/trem23 columns and matches the unit by t4
                ' only. It feeds d_price_A before t3 is consulted.
                If par1 = t4 Then
                    dprice = data_row12("pro6")
                ElseIf par2 = t4 Then
                    dprice = data_row12("trem17")
                ElseIf par3 = t4 Then
                    dprice = data_row12("trem23")
                End If

                ' With pricing "0" the column holds the price itself. With "1" it holds a
                ' percentage markup over cost: cost 50 and value 20 give 50 + 50*20/100 = 60. Any
                ' other pricing value leaves d_price as it was before.
                If data_row12("pricing") = "0" Then
                    d_price = dprice
                ElseIf data_row12("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = cost + ((cost * dprice) / 100)
                    Else
                        d_price = "0"
                    End If
                End If
                ' d_price_A adds sdnshow percent to that price: 60 with sdnshow 10 gives 66. N2
                ' formatting followed by CDbl rounds it to two decimals.
                d_price_A = d_price + ((d_price * sdnshow) / 100)
                d_price_A = CDbl(d_price_A.ToString("N2"))
                ' Each level reads its own column triple for units 1/2/3: Customer
                ' pro6/trem17/trem23, Retail pro5/trem16/trem22, Export pro4/trem15/trem21,
                ' Distributor pro3/trem14/trem20, Half wholesale pro2/trem13/trem19, Wholesale
                ' pro1/trem12/trem18. The pricing rule is the same for every triple.
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro6")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem17")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem23")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If

                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro5")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem16")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem22")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro4")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem15")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem21")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro3")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem14")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem20")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro2")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem13")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem19")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then

                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If

                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If par1 = t4 Then
                        dprice = data_row12("pro1")
                    ElseIf par2 = t4 Then
                        dprice = data_row12("trem12")
                    ElseIf par3 = t4 Then
                        dprice = data_row12("trem18")
                    End If

                    If data_row12("pricing") = "0" Then
                        d_price = dprice
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * dprice) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    ' Modify_table is applied three times to mcom to get the item's movement table
                    ' name. Its rows are filtered to the two sale kinds in k_name1 and k_name2 and
                    ' to this unit.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@unite", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    ' Rows are sorted by bdate, then orderz, so the last row is the latest sale
                    ' and its ppu becomes the price. No rows gives "0".
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' The average price scales the base cost by the unit factor: cost 2 with sub1
                    ' 12 gives 24 for the second unit. An unmatched unit leaves d_price unchanged.
                    If par1 = t4 Then
                        d_price = cost
                    ElseIf par2 = t4 Then
                        d_price = cost * sub1
                    ElseIf par3 = t4 Then
                        d_price = cost * sub2
                    End If
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' and unite = @unite or bkind = '" & k_name2 & "' and unite = @unite order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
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
                    ' The query finds bill2 rows for account t2 and item t1 with either bill kind.
                    ' Ascending order makes the last row the customer's most recent sale, and its
                    ' lpay is used.
                    query34 = "select * from bill2 where acount = @acount and bkind = 'مبيع آجل' and ppu1 = @ppu1 or acount = @acount and bkind ='مبيع نقدي' and ppu1 = @ppu1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@ppu1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34("lpay")
                    Else
                        ' When the customer has never bought the item, the item's pro6 is used
                        ' instead. It comes from the last treetable1 row with that name, or "0" if
                        ' there is none.
                        query34 = "select * from treetable1 where mname = @mname"
                        data_adapter34 = New SqlDataAdapter(query34, CSUD)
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
                ' Every branch's price is divided by the trimmed number in TextBox1, so 60 with
                ' TextBox1 at 1.5 gives 40. It is then rounded by formatting with countn and
                ' parsing back.
                d_price = d_price / TextBox1.Text.Trim
                d_price = CDbl(d_price.ToString(countn))
            Else
                ' This branch is reached when zero or several treetable1 rows matched the barcode
                ' and name.
                d_price = "0"
            End If
        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item. The
            ' other fields keep what was set before the failure.
            d_price = 0
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2187")
            Exit Sub
        End Try

    End Sub
End Class
