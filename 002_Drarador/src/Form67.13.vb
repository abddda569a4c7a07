' Grid display helpers and a unit price lookup for Form67. All of them work through form-level
' fields and controls. Two helpers restyle a DataGridView: one alternates row colours, and the
' other writes 1-based numbers into the row headers. Get_price_un finds one item row in
' treetable1, picks a VAT column by the date in DateTimePicker1, and works out a cost. It then
' chooses a price by the tier code t3 and the unit t4, and leaves its results in shared fields
' such as d_price, Pvat, br11 and cost, so callers read those fields after the call. Each method
' catches its own exceptions and reports them in a message box.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ' -------------------------------------------------------------------------
    Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        ' Paints rows alternately Lavender and Ivory, starting with Lavender at row 0, so
        ' even-indexed rows are Lavender and odd ones Ivory; swich remembers whether the previous
        ' row got Lavender (1) or Ivory (0).
        Dim swich As Integer

        Try
            ' An empty grid gives an upper bound of -1, so the loop body never runs; the new-row
            ' placeholder, when shown, is counted in Rows and coloured too.
            For i As Integer = 0 To dgv.Rows.Count - 1

                If (i = 0) Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    swich = 1
                Else

                    ' Flips the colour on every row after the first, e.g. rows 0, 1, 2, 3 get
                    ' Lavender, Ivory, Lavender, Ivory.
                    If (swich = 1) Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        swich = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        swich = 1
                    End If
                End If
            Next

        Catch ex As Exception
            ' The code in the message title differs per method (A2135, A2137, A2187), so the
            ' message shows which routine failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------------------

    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)


        Try
            ' The row header width is set on DataGridView1 to 62 pixels to give the numbers room.
            DataGridView1.RowHeadersWidth = 62
            Dim autonumber As Integer = 1


            For Each row As DataGridViewRow In dgv.Rows
                ' Skipping the new-row placeholder keeps the numbering equal to the count of real
                ' rows: three data rows plus the blank entry row are labelled 1, 2, 3 and the
                ' blank one stays empty.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = autonumber.ToString
                    autonumber += 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    '************************************************************************************************************************
    Sub Get_price_un(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)

        Try
            ' AND binds tighter than OR, so a row matches when t5 equals mnumber, trem10 or trem11
            ' and, in each case, mname equals t1; values go in as parameters, with Nothing turned
            ' into an empty string.
            strSQL12 = "select * from treetable1 where mnumber = @t5 and mname = @t1 or trem10 = @t5 and mname = @t1 or trem11 = @t5 and mname = @t1"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so kk12 = 0 means exactly one match; no match (-1) or
            ' several matches fall to the Else and give d_price 0.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                Dim u1, u2, u3 As String
                Dim m1 As Decimal
                Dim m2 As Decimal
                Dim ta As Decimal
                ' u1 to u3 name the item's three units, matched against t4 below; m1 and m2 hold
                ' the sub1 and sub2 multipliers used by tier "7" for the second and third units.
                u1 = data_row12("unite1")
                u2 = data_row12("unite2")
                u3 = data_row12("unite3")
                m1 = data_row12("sub1")
                m2 = data_row12("sub2")
                '************************************************************************************************************************
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' The sale date is compared with bas719, bas722 and bas725 in turn, and the first
                ' threshold it does not pass selects trem61, trem68 or trem69 into Pvat; the last
                ' condition holds for every remaining date, so trem70 covers anything later.
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12("trem61"))


                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12("trem68"))


                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12("trem69"))


                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then

                    Pvat = Val(data_row12("trem70"))

                End If
                '***************************************************************************************************************************
                If u1 = t4 Then
                    ' br11 takes the number that belongs to unit t4: mnumber for the first unit,
                    ' trem10 or trem11 for the second and third, falling back to mnumber when
                    ' those are empty; if t4 matches no unit, br11 keeps its earlier value.
                    br11 = data_row12("mnumber")
                ElseIf u2 = t4 Then
                    br11 = data_row12("trem10")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                ElseIf u3 = t4 Then
                    br11 = data_row12("trem11")
                    If br11 = "" Then
                        br11 = data_row12("mnumber")
                    End If
                End If

                '******************************************************************************************************************

                '************************************************************************************************************************
                If data_row12("mchek") = "4" Then
                    ' When mchek is "4", the item's cost is built from its drarador009 rows with
                    ' taa01 equal to mcom, each naming a component table and a quantity in taa06.
                    strSQL46 = "select * from drarador009 where taa01 = @mcom"
                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                    data_adapter46.SelectCommand.Parameters.AddWithValue("@mcom", CStr(data_row12("mcom")))
                    data_set46 = New DataSet
                    data_adapter46.Fill(data_set46)
                    kk46 = data_set46.Tables(0).Rows.Count - 1
                    cost = 0
                    Dim n As Decimal
                    ' The loop runs from 0 to kk46, so no component rows (kk46 = -1) leave cost at
                    ' 0.
                    For i As Integer = "0" To kk46
                        data_row46 = data_set46.Tables(0).Rows(i)

                        Dim strSQLCalculatePrice As String
                        Dim DateTo As String
                        ' The table name is taa05, two spaces, a hyphen and taa04, passed through
                        ' Modify_table three times before it goes into the query.
                        strSQLCalculatePrice = Modify_table(data_row46("taa05") & "  -" & data_row46("taa04"))
                        strSQLCalculatePrice = Modify_table(strSQLCalculatePrice)
                        strSQLCalculatePrice = Modify_table(strSQLCalculatePrice)


                        DateTo = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' top 1 with bdate DESC, orderz DESC takes the latest row on or before the
                        ' picked date, with the higher orderz winning on the same date; kk47 is
                        ' then 0 when a row is found and -1 when none is, which counts the
                        ' component at 0.
                        strSQL47 = "select top 1 * from " & strSQLCalculatePrice & " where bdate <= '" & DateTo & "' order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlDataAdapter(strSQL47, CSUD)
                        data_set47 = New DataSet
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            n = Val(data_row47("mmed"))
                        Else
                            n = 0
                        End If
                        ' Example: components with mmed 10 and taa06 2, and mmed 5 and taa06 3,
                        ' give cost 10*2 + 5*3 = 35.
                        cost = cost + n * Val(data_row46("taa06"))
                    Next

                Else
                    ' Items that are not built from components use the stored cost in trem35
                    ' directly.
                    cost = Val(data_row12("trem35"))
                End If
                '***********************************************************************************************************

                If t3 = "0" Then

                    ' Tiers "0" to "5" share one shape: the unit picks a column (pro6, trem17 or
                    ' trem23 here, down to pro1, trem12 or trem18 for tier "5") and pricing
                    ' decides how that value is read.
                    If u1 = t4 Then
                        ta = data_row12("pro6")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem17")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem23")
                    End If

                    ' With pricing "0" the column value is the price itself; with "1" it is a
                    ' percentage markup on cost, e.g. cost 40 and ta 25 give 40 + 40*25/100 = 50,
                    ' while a cost of 0 or less prices the item at 0.
                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "1" Then

                    If u1 = t4 Then
                        ta = data_row12("pro5")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem16")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem22")
                    End If


                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "2" Then

                    If u1 = t4 Then
                        ta = data_row12("pro4")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem15")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem21")
                    End If


                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "3" Then

                    If u1 = t4 Then
                        ta = data_row12("pro3")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem14")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem20")
                    End If


                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "4" Then

                    If u1 = t4 Then
                        ta = data_row12("pro2")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem13")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem19")
                    End If


                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf t3 = "5" Then

                    If u1 = t4 Then
                        ' Tier "5" reads the lowest-numbered columns, pro1, trem12 and trem18.
                        ta = data_row12("pro1")
                    ElseIf u2 = t4 Then
                        ta = data_row12("trem12")
                    ElseIf u3 = t4 Then
                        ta = data_row12("trem18")
                    End If


                    If data_row12("pricing") = "0" Then
                        d_price = ta

                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * ta) / 100)
                        Else
                            d_price = 0
                        End If
                    End If

                ElseIf t3 = "6" Then
                    Dim table1 As String
                    ' Tier "6" uses the item's own table, named from mcom through three
                    ' Modify_table passes, and reads the unit price ppu of its most recent sale
                    ' row for unit t4.
                    table1 = Modify_table(data_row12("mcom"))
                    table1 = Modify_table(table1)
                    table1 = Modify_table(table1)

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Only rows whose bkind is one of the two sale kinds in k_name1 and k_name2
                    ' count; ordering by bdate then orderz ascending puts the latest row last,
                    ' which is why row kk13 is read.
                    strSQL13 = "select * from " & table1 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' No matching row prices the item at 0.
                    If kk13 < 0 Then
                        d_price = 0
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf t3 = "7" Then

                    ' Tier "7" prices at cost: the first unit at cost, and the second and third
                    ' scaled by sub1 and sub2, e.g. cost 4 with sub1 12 gives 48 for the second
                    ' unit.
                    If u1 = t4 Then
                        d_price = cost
                    ElseIf u2 = t4 Then
                        d_price = cost * m1

                    ElseIf u3 = t4 Then
                        d_price = cost * m2

                    End If

                ElseIf t3 = "8" Then
                    Dim table1 As String
                    ' Tier "8" repeats tier "6" with the two purchase kinds, so the price is the
                    ' ppu of the last purchase row for unit t4.
                    table1 = Modify_table(data_row12("mcom"))
                    table1 = Modify_table(table1)
                    table1 = Modify_table(table1)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & table1 & " where bkind = '" & k_name1 & "' and unite = @t4 or bkind = '" & k_name2 & "' and unite = @t4 order by bdate,orderz"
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


                End If
                ' The price is divided by the number in TextBox3, e.g. 50 with "2" gives 25; text
                ' that cannot convert to a number raises an exception, which the Catch turns into
                ' a price of 0.
                d_price = d_price / TextBox3.Text.Trim
                ' Formatting with countn and converting back rounds the price to the pattern
                ' countn holds; a pattern such as "0.00" would turn 12.346 into 12.35.
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = 0
            End If


        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try

    End Sub

End Class
