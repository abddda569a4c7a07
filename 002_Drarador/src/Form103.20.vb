' Works out unit prices for an item on this form and stores them in form fields instead of
' returning them. Get_price finds the item in treetable1 by its number, picks a VAT column from
' the DateTimePicker1 date, and derives a cost from the item's own ledger table or, for composite
' items, from its components in drarador009. It then picks a price by the price-type label in t3,
' divides it by TextBox1 and rounds it with countn. Deflt_price chooses a price by the global
' smony code. Both methods overwrite the shared adapter, data set and row fields, so callers read
' d_price after the call.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Dim sql_connection34 As SqlConnection
    Dim strSQL47, strSQL46 As String
    Dim data_adapter47 As SqlDataAdapter
    Dim data_adapter46 As SqlDataAdapter
    Dim data_adapter34 As SqlDataAdapter
    Dim data_adapter12 As SqlDataAdapter
    Dim data_set47 As DataSet
    Dim data_set46 As DataSet
    Dim data_set34 As DataSet
    Dim data_set12 As DataSet
    Dim data_row47 As DataRow
    Dim data_row46 As DataRow
    Dim data_row34 As DataRow
    Dim data_row12 As DataRow
    ''' <summary>
    ''' Each kk or da field holds Rows.Count - 1, the index of the last row returned, so -1 means
    ''' the query found nothing.
    ''' </summary>
    Dim kk47 As Integer
    Dim kk46 As Integer
    Dim kk34 As Integer
    Dim kk12 As Integer
    Dim strSQL13 As String
    ''' <summary>
    ''' Item cost set by Get_price: the average mmed for a plain item, or the sum of component
    ''' averages for a composite one.
    ''' </summary>
    Dim cost As Decimal
    Dim vat_k As Integer
    Dim query34 As String
    Dim k_name1 As String
    Dim k_name2 As String
    Dim da34 As Integer
    Dim matnamex, dates As String
    Dim pmony2 As String
    Dim strsql12 As String
    Dim name34 As String
    ''' <summary>
    ''' d_price is the main result of both Get_price and Deflt_price; d_price_A is the default price
    ''' with the sdnshow percentage added.
    ''' </summary>
    Dim d_price, d_price_A As Decimal
    Dim i2 As Integer
    Dim mmed As Decimal

    Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Try

            ' With no account in t2, "last sale to customer" becomes plain "last sale", using the
            ' label that matches close_lan ("1" or "3" gives the Arabic label, "2" the English
            ' one). Any other close_lan leaves t3 unchanged, so the customer query later runs with
            ' an empty account.
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Or t2 = "" And t3 = "Last sale customer" Then
                If close_lan = "1" Or close_lan = "3" Then
                    t3 = "آخر بيع"
                ElseIf close_lan = "2" Then
                    t3 = "Last sale"
                End If
            End If


            strsql12 = "select * from treetable1 where mnumber = @mnumber"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' A Nothing item number is passed as an empty string so the parameter always has a
            ' value.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' The pricing block runs only when exactly one treetable1 row matches (last index 0).
            ' No match or several matches fall to the Else branch, which sets d_price to 0.
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)

                ' The invoice date is formatted as yyyy/MM/dd and compared against bas719, bas722
                ' and bas725 in turn. The first one the date does not pass chooses trem61, trem68
                ' or trem69 for Pvat.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12.Item("trem61"))
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12.Item("trem68"))
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12.Item("trem69"))
                ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                    Pvat = Val(data_row12.Item("trem70"))

                End If
                vat_k = Val(data_row12.Item("trem62"))

                ' For an item with mchek "4", cost is built from its components in drarador009. Each
                ' component's latest average (mmed) on or before the invoice date is multiplied by
                ' its taa06 quantity. Example: components at 10 × 2 and 5 × 3 give a cost of 35.
                If data_row12.Item("mchek") = "4" Then
                    strSQL46 = "select * from drarador009 where taa01 = @taa01"
                    data_adapter46 = New SqlDataAdapter(strSQL46, CSUD)
                    data_adapter46.SelectCommand.Parameters.AddWithValue("@taa01", data_row12.Item("mcom").ToString())
                    data_set46 = New DataSet
                    data_adapter46.Fill(data_set46)
                    kk46 = data_set46.Tables(0).Rows.Count - 1
                    cost = 0
                    ' When drarador009 has no components, kk46 is -1, the loop does not run and
                    ' cost stays 0.
                    For k2 As Integer = "0" To kk46
                        data_row46 = data_set46.Tables(0).Rows(k2)
                        ' Each component's own ledger table name is built from taa05, two spaces
                        ' and a dash, and taa04, then passed through Modify_table three times, the
                        ' same way the item's table name is built from mcom.
                        Dim name0 As String = data_row46.Item("taa05") & "  -" & data_row46.Item("taa04")
                        name0 = Modify_table(name0)
                        name0 = Modify_table(name0)
                        name0 = Modify_table(name0)
                        Dim datta1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' The descending sort on bdate and then orderz makes TOP 1 the latest
                        ' entry on or before the date; orderz breaks ties within a day.
                        strSQL47 = "select top 1 * from " & name0 & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                        data_adapter47 = New SqlDataAdapter(strSQL47, CSUD)
                        data_adapter47.SelectCommand.Parameters.AddWithValue("@bdate", datta1)
                        data_set47 = New DataSet
                        data_adapter47.Fill(data_set47)
                        kk47 = data_set47.Tables(0).Rows.Count - 1
                        Dim mmed1 As Decimal
                        ' A component with no entries up to the date adds nothing to the cost.
                        If kk47 >= 0 Then
                            data_row47 = data_set47.Tables(0).Rows(kk47)
                            mmed1 = Val(data_row47.Item("mmed"))
                        Else
                            mmed1 = 0
                        End If
                        cost = cost + mmed1 * Val(data_row46.Item("taa06"))
                    Next
                Else
                    ' A non-composite item reads its average from its own table, whose name comes
                    ' from mcom.
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    'السعر الوسطي
                    strSQL13 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    ' The same date string used for the VAT choice limits the average to entries
                    ' on or before the invoice date.
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@bdate", datese_vat)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' An item with no entries up to the date gets a cost of 0.
                    If kk13 < 0 Then
                        cost = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        cost = data_row13.Item("mmed")

                    End If
                End If
                'pricing
                If data_row12.Item("pricing") = "0" Then
                    d_price = data_row12.Item("pro6")
                ElseIf data_row12.Item("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = cost + (cost * data_row12.Item("pro6")) / 100
                    Else
                        d_price = "0"
                    End If
                End If
                ' The sdnshow percent is added and the result is rounded to two places through an
                ' N2 string. For example, 100 with sdnshow 15 gives 115.00.
                d_price_A = d_price + (d_price * sdnshow) / 100
                d_price_A = CDbl(d_price_A.ToString("N2"))

                'نوع السعر"المستهلك"1/24/2023
                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro6")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro6")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro5")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro5")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro4")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro4")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro3")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro3")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro2")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro2")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro1")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + (cost * data_row12.Item("pro1")) / 100
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    'اخرسعر بيع
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' This takes the latest row whose mat11 is i1, i2 or i18, with no date limit,
                    ' so a later sale counts even for an earlier invoice date. With no such row,
                    ' pro6 is used as stored, without the markup rule.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = (data_row12.Item("pro6"))
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = (data_row13.Item("ppu"))
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' The average-price type returns the cost computed above unchanged.
                    d_price = cost
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' The rows are sorted in ascending order, so the last index is the most recent
                    ' entry with either bkind in k_name1 or k_name2. With no such entry the price
                    ' is 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = (data_row13.Item("ppu"))
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then
                    ' AND binds tighter than OR, so each of the three alternatives repeats the
                    ' account and item conditions. Without that, i2 and i18 rows of other
                    ' customers would match. The ascending sort puts the latest bill last.
                    query34 = "select * from bill2 where acount = @acount and bill16 = 'i1' and amo1 = @amo1" & " or acount = @acount and bill16 ='i2' and amo1 = @amo1" & " or acount = @acount and bill16 ='i18' and amo1 = @amo1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@amo1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = (data_row34.Item("lpay"))
                    Else
                        ' When the customer has no matching bill, the raw pro6 value is used.
                        d_price = (data_row12.Item("pro6"))
                    End If
                End If

                ' The price is divided by the TextBox1 value; for example 120 with "1.5" gives 80.
                ' Text that cannot be converted raises an exception, which the handler below
                ' reports.
                d_price = d_price / TextBox1.Text.Trim
                ' Rounding is done by formatting with the countn format string and parsing the
                ' result back.
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = "0"
            End If
        Catch ex As Exception
            ' Any failure is only shown to the user. Fields set before the error, such as Pvat,
            ' keep their new values, and d_price keeps whatever it held.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try

    End Sub

    ''' <summary>
    ''' Sets d_price from the smony code. Codes 0–5 read pro6 down to pro1 and code 10 reads trem6
    ''' from the last treetable1 row for the item. Codes 6–9 read the item's ledger table. pmony2 is
    ''' not cleared on entry, so a lookup that finds nothing leaves the value from an earlier call.
    ''' Neither parameter is used for codes 0–5 beyond the mcom lookup, and ac is used only by code
    ''' 9.
    ''' </summary>
    Sub Deflt_price(ByVal matnamex As String, ac As String)
        ' smony is compared with both strings and numbers here; Visual Basic converts it for each
        ' comparison.
        If smony = "0" Or smony = "1" Or smony = 2 Or smony = 3 Or smony = 4 Or smony = 5 Or smony = 10 Then
            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                If smony = "0" Then
                    pmony2 = data_row34.Item("pro6")
                ElseIf smony = "1" Then
                    pmony2 = data_row34.Item("pro5")
                ElseIf smony = 2 Then
                    pmony2 = data_row34.Item("pro4")
                ElseIf smony = 3 Then
                    pmony2 = data_row34.Item("pro3")
                ElseIf smony = 4 Then
                    pmony2 = data_row34.Item("pro2")
                ElseIf smony = 5 Then
                    pmony2 = data_row34.Item("pro1")
                ElseIf smony = 10 Then
                    pmony2 = data_row34.Item("trem6")
                End If
            End If
        ElseIf smony = 6 Or smony = 7 Or smony = 8 Or smony = 9 Then
            name34 = Modify_table(matnamex)
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)
            If smony = 6 Then
                ' Rows of the two listed bkind values in ascending order make the last row the
                ' latest one, whose lpay is used. With no such row, the treetable1 pro6 value is
                ' used instead.
                query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = (data_row34.Item("lpay"))
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = (data_row34.Item("pro6"))
                    End If
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 7 Then
                ' Code 7 takes mmed from the latest ledger row of any kind, with no date limit.
                query34 = "select * from " & name34 & " order by bdate, orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = (data_row34.Item("mmed"))
                Else
                    pmony2 = "0"
                End If
            ElseIf smony = 8 Then
                ' Code 8 reads lsel, not lpay, from the latest row with either of the listed bkind
                ' values.
                query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = (data_row34.Item("lsel"))
                Else
                    pmony2 = "0"
                End If
                ' pmony2 is a form field, so it is set to 0 when no row is found. An empty
                ' string is also reset to 0.
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 9 Then
                ' The account condition is repeated in both OR alternatives so that both bkind
                ' values are limited to account ac. If nothing matches, pro6 from treetable1 is
                ' used, as with code 6.
                query34 = "select * from " & name34 & " where acount = @acount and bkind = 'مبيع آجل' or acount = @acount and bkind ='مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(ac, ""))
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = (data_row34.Item("lpay"))
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = (data_row34.Item("pro6"))
                    End If
                End If
            End If
        End If
        ' A final empty-string check covers every code, including treetable1 values that were
        ' stored empty.
        If pmony2 = "" Then
            pmony2 = "0"
        End If
        ' pmony2 is converted to a number, formatted with countn and parsed back, giving the
        ' rounding used by Get_price.
        d_price = CDbl(CDbl(pmony2).ToString(countn))
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when a button is cleared as well as when it is set, so Refdata runs on
    ''' both changes.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Copies the combo text, TextBox1, the formatted date and TextBox3 into the shared tzkeer
        ' fields, with tzkeer8 fixed, before Form78 is created. Show returns at once, so this form
        ' stays usable while Form78 is open.
        tzkeer1 = ComboBox1.Text.Trim
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        Dim Fm As New Form78
        Fm.Show()
    End Sub
End Class
