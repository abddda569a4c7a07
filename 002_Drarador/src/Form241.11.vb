' Computes a unit price for one item on this form and remembers a grid value when cell editing
' starts. Get_price_un finds the single item row in treetable1 by name and code. It then picks a
' tax rate by the form's date and picks the item code that matches the requested unit. Next it
' reads the latest cost from the item's own movement table, then branches on the price kind.
' Results are written to shared fields, not returned, so callers read d_price, Pvat, vat_k, cost
' and br11 after the call.
Imports System.Data.SqlClient
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the CellBeginEdit handler: the Column4 value of the row being edited when editing
    ''' starts in column index 6, and empty for any other column.
    ''' </summary>
    Dim wd1 As String
    Dim mmed As Decimal
    ''' <summary>
    ''' Item code for the unit passed as t4; if t4 matches none of the item's three units, it keeps
    ''' whatever value it had before the call.
    ''' </summary>
    Dim br11 As String

    ''' <summary>
    ''' Works out the unit price of item t1 (code t5) in unit t4 by price kind t3, with t2 as the
    ''' customer account. Results go to d_price, Pvat, vat_k, cost and br11. Errors show a message
    ''' box, set d_price to 0 and leave the other results as they were.
    ''' </summary>
    Sub Get_price_un(t1 As String, t2 As String, t3 As String, t4 As String, t5 As String)

        '////////////////////////// Get_price_unit
        Try
            Dim x1, x2, x3 As String
            Dim s1, s2, xun As Decimal
            ' The customer-specific last-sale lookup needs an account, so an empty t2 falls back
            ' to the general last-sale kind handled further down.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Then
                t3 = "آخر بيع"
            End If
            ' AND binds tighter than OR, so each code column is paired with the name. A code given
            ' for any of the three units finds the same item row.
            strsql12 = "select * from treetable1 where mnumber = @t5 and mname = @t1" & _
                " or trem10 = @t5 and mname = @t1" & _
                " or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' If(t5, "") turns Nothing into an empty string so the parameter value is never null;
            ' the same pattern is used for every parameter below.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Pricing only happens when exactly one row matches; no match (kk12 = -1) or
            ' duplicates (kk12 >= 1) go to the Else that sets d_price to 0.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                x1 = data_row12("unite1")
                x2 = data_row12("unite2")
                x3 = data_row12("unite3")
                s1 = data_row12("sub1")
                s2 = data_row12("sub2")
                ' The zero-padded year-first text compares in date order, so the plain string
                ' comparisons against the bas719, bas722 and bas725 cutoffs pick the tax-rate
                ' column for the period the form's date falls in.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If (datese_vat <= bas719) Then
                    Pvat = Val(data_row12("trem61"))
                ElseIf (datese_vat <= bas722) Then
                    Pvat = Val(data_row12("trem68"))
                ElseIf (datese_vat <= bas725) Then
                    Pvat = Val(data_row12("trem69"))
                ElseIf (datese_vat <> bas728 Or datese_vat = bas728) Then
                    Pvat = Val(data_row12("trem70"))
                End If

                ' Unlike Pvat, vat_k comes from one column whatever the date.
                vat_k = Val(data_row12("trem62"))
                ' The first unit always uses mnumber. The second and third units use trem10 or
                ' trem11 and fall back to mnumber when that column is blank.
                If x1 = t4 Then
                    br11 = data_row12("mnumber")
                ElseIf x2 = t4 Then
                    br11 = data_row12("trem10")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                ElseIf x3 = t4 Then
                    br11 = data_row12("trem11")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                End If
                ' The item's movement table name comes from mcom after three passes through
                ' Modify_table; the later branches repeat the same three passes.
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' Rows are ordered by bdate, orderz, so the last row is the latest movement, and
                ' its mmed becomes cost; an empty table gives cost 0.
                strSQL13 = "select * from " & name2 & " order by bdate,orderz"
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

                ' For the six fixed price kinds, each unit has its own column. With pricing "0"
                ' that column is the price itself. With pricing "1" it is a percentage markup on
                ' cost: cost 40 and xun 25 give 40 + 40*25/100 = 50. A cost of 0 or less gives 0,
                ' and any other pricing value leaves d_price unchanged from before the call.
                If t3 = "مستهلك" Then
                    If x1 = t4 Then
                        xun = data_row12("pro6")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem17")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem23")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "مفرق" Then
                    ' Same rule as the branch above, reading pro5, trem16 and trem22 for the three
                    ' units.
                    If x1 = t4 Then
                        xun = data_row12("pro5")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem16")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem22")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "تصدير" Then
                    ' Same rule, with pro4, trem15 and trem21.
                    If x1 = t4 Then
                        xun = data_row12("pro4")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem15")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem21")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "موزع" Then
                    ' Same rule, with pro3, trem14 and trem20.
                    If x1 = t4 Then
                        xun = data_row12("pro3")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem14")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem20")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Then
                    ' Same rule, with pro2, trem13 and trem19.
                    If x1 = t4 Then
                        xun = data_row12("pro2")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem13")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem19")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "جملة" Then
                    ' Same rule, with pro1, trem12 and trem18.
                    If x1 = t4 Then
                        xun = data_row12("pro1")
                    ElseIf x2 = t4 Then
                        xun = data_row12("trem12")
                    ElseIf x3 = t4 Then
                        xun = data_row12("trem18")
                    End If
                    If data_row12("pricing") = "0" Then
                        d_price = xun
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * xun / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"

                    ' Keeps only cash or credit sale rows in unit t4; with the ordering, the last
                    ' row is the most recent sale, and its ppu is the price. No such sale gives 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & _
                        k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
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
                ElseIf t3 = "السعر الوسطي" Then
                    ' cost is per first unit and is scaled by the sub1 or sub2 factor for the
                    ' other units: cost 2 with sub1 = 12 gives 24 for the second unit.
                    If x1 = t4 Then
                        d_price = cost
                    ElseIf x2 = t4 Then

                        d_price = cost * s1
                    ElseIf x3 = t4 Then
                        d_price = cost * s2
                    End If
                ElseIf t3 = "آخر شراء" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"

                    ' Same lookup as the last-sale branch but over cash and credit purchase rows,
                    ' so the price is the latest purchase ppu in unit t4.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & _
                        k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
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

                    ' Looks in bill2 for sales of this item to account t2, either kind; the latest
                    ' row's lpay is the price. Unlike the other branches, this filter does not use
                    ' the unit.
                    query34 = "select * from bill2 where acount = @t2 and bkind = '" & "مبيع آجل" & "' and ppu1 = @t1 or acount = @t2" _
                    & " and bkind ='" & "مبيع نقدي" & "' and ppu1 = @t1 order by bdate,orderz asc"

                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)

                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        d_price = data_row34("lpay")
                    Else
                        ' With no earlier sale to this customer, it falls back to the item's pro6
                        ' column found by name alone, taking the last row if several match, and 0
                        ' if none.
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
                ' Every branch above ends in a price that is then divided by the form's TextBox1
                ' value: 50 with TextBox1 = "2" gives 25. Text that cannot be converted raises an
                ' exception, which the Catch turns into d_price = 0.
                d_price = d_price / Me.TextBox1.Text.Trim

                ' Formats the price with the countn pattern and parses it back, so the stored
                ' value keeps only the digits that pattern shows.
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = 0
            End If
        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5253")
        End Try
    End Sub

    ''' <summary>
    ''' Runs before a grid cell enters edit mode and records the value that later code can read from
    ''' wd1.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        Try
            Dim k, ro As Integer
            ' Both the column and the row come from the current cell, not from e.
            k = Me.DataGridView1.CurrentCell.ColumnIndex
            ro = DataGridView1.CurrentRow.Index.ToString
            ' Only column index 6 captures Column4 of the row; editing any other column clears
            ' wd1.
            If k = 6 Then
                wd1 = DataGridView1.Rows(ro).Cells("Column4").Value
            Else
                wd1 = ""
            End If
        Catch ex As Exception
        End Try

    End Sub

End Class
