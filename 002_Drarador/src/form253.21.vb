' Computes a unit price for an item and keeps a bill's down-payment controls in step. Get_price
' reads the item's treetable1 row, takes a running cost from a per-item table whose name is built
' by passing mcom through Modify_table three times, picks a price by the price-type text, then
' divides by TextBox1. Deflt_price picks a price by the shared smony selector, either from
' treetable1 columns or from that same per-item table. Both methods leave their result in the
' shared d_price, and Get_price also sets cost, Pvat, vat_k and d_price_A, so callers must read
' these after the call returns. Downpayment looks up one payment row by bill number and fills the
' labels, amount and button caption from it.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Dim z As Integer
    Dim matnamex As String
    Dim dates As String
    ''' <summary>
    ''' Holds the chosen price as text inside Deflt_price before conversion. Because it is a field,
    ''' a value from an earlier call survives whenever no branch assigns it on the current call.
    ''' </summary>
    Dim pmony2 As String
    ''' <summary>
    ''' Downpayment resets first_update to 0 and then sets it to 2 and pay_push to 1 in both of its
    ''' branches; the string literals it assigns are converted to Integer.
    ''' </summary>
    Dim first_update, pay_push As Integer
    ''' <summary>
    ''' Table name that Deflt_price builds from matnamex with three Modify_table passes and then
    ''' reuses for smony 6 to 9.
    ''' </summary>
    Dim name34 As String
    Dim i2 As Integer
    Dim mmed As Decimal

    ''' <summary>
    ''' TextBox16 holds the down-payment amount, and Label102 shows TextBox17 minus that amount, as
    ''' set in Downpayment.
    ''' </summary>
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    Public Sub Get_price(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Try
            'select price type 
            If t2 = "" And t3 = "سعرآخر بيع للزبون" Or t2 = "" And t3 = "Last sale customer" Then
                If close_lan = "1" Or close_lan = "3" Then
                    t3 = "آخر بيع"
                ElseIf close_lan = "2" Then
                    t3 = "Last sale"
                End If
            End If
            'select price type end
            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            ' If(t1, "") sends an empty string instead of Nothing, so a missing item number
            ' matches no row rather than failing to bind.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so pricing runs only when exactly one item row matches;
            ' no rows or several rows drop to the Else branch and give d_price 0.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                cost = Val(data_row12("trem35"))
                ' The yyyy/MM/dd format sorts as text in date order, so the string comparisons
                ' against bas719, bas722 and bas725 follow the calendar when those thresholds use
                ' the same format. The first threshold the date does not pass picks trem61, trem68
                ' or trem69.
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
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' Takes the newest row dated on or before the bill date, with the highest orderz
                ' winning ties. Its mmed becomes cost, and no such row gives cost 0.
                strSQL13 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@bdate", If(datese_vat, ""))
                data_set13 = New DataSet()
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 < 0 Then
                    cost = "0"
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = CDec(data_row13("mmed"))
                End If
                'cost_lastbill
                'd_price selct price type
                If data_row12("pricing") = "0" Then
                    d_price = CDec(data_row12("pro6"))
                ElseIf data_row12("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = CDec(cost + ((cost * data_row12("pro6")) / 100))
                    Else
                        d_price = CDec("0")
                    End If

                End If
                ' Adds sdnshow percent to the base price and rounds it to two decimals through N2
                ' text. For example, 100 with sdnshow 5 gives 105.00.
                d_price_A = CDec(d_price + ((d_price * sdnshow) / 100))
                d_price_A = CDec(CDbl(d_price_A.ToString("N2")))

                If t3 = "مستهلك" Or t3 = "Customer" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro6"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro6")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "مفرق" Or t3 = "Retail" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro5"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro5")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "تصدير" Or t3 = "Export" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro4"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro4")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "موزع" Or t3 = "Distributor" Then
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro3"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro3")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "1/2جملة" Or t3 = "Half wholesale" Then
                    'd_price selct price type
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro2"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro2")) / 100))
                        Else
                            d_price = CDec("0")
                        End If

                    End If
                ElseIf t3 = "جملة" Or t3 = "Wholesale" Then
                    'd_price selct price type
                    If data_row12("pricing") = "0" Then
                        d_price = CDec(data_row12("pro1"))
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = CDec(cost + ((cost * data_row12("pro1")) / 100))
                        Else
                            d_price = CDec("0")
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    'd_price selct price type
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Newest row of any date whose mat11 is i1, i2 or i18. Its ppu is taken as is,
                    ' and with no such row pro6 is used as a fixed price whatever the pricing
                    ' value.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = CDec(data_row12("pro6"))
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = CDec(data_row13("ppu"))
                    End If
                ElseIf t3 = "السعر الوسطي" Or t3 = "Average price" Then
                    ' Average price is the mmed cost found above as of the bill date, with no
                    ' markup.
                    d_price = cost
                ElseIf t3 = "آخر شراء" Or t3 = "Last purchase" Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' Rows come in ascending bdate and orderz order, so the last index is the
                    ' newest row whose bkind equals k_name1 or k_name2. Its ppu is the price, and
                    ' with no such row the price is 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet()
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = CDec("0")
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = CDec(data_row13("ppu"))
                    End If
                ElseIf t3 = "سعرآخر بيع للزبون" Or t3 = "Last sale customer" Then
                    ' Each of the three Or groups repeats the account and item test, so both
                    ' filters apply whichever bill16 value matches. The last row in ascending
                    ' order is this customer's newest bill line for the item, and its lpay is the
                    ' price; with none, pro6 is used as a fixed price.
                    query34 = "select * from bill2 where acount = @acount and bill16 = 'i1' and amo1 = @amo1 or acount = @acount and bill16 ='i2' and amo1 = @amo1 or acount = @acount and bill16 ='i18' and amo1 = @amo1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@amo1", If(t1, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = CDec(data_row34("lpay"))
                    Else
                        d_price = CDec(data_row12("pro6"))
                    End If
                End If
                ' Divides by the number in TextBox1, so 150 with TextBox1 at 1.5 gives 100, then
                ' rounds with the countn format. Zero or non-numeric text throws, and the Catch
                ' leaves d_price at the undivided value.
                d_price = CDec(d_price / CDbl(TextBox1.Text.Trim))
                d_price = CDec(CDbl(d_price.ToString(countn)))
            Else
                d_price = CDec("0")
            End If
        Catch ex As Exception
            ' Any failure, including a failed query, only shows this message. The shared results
            ' keep whatever was assigned before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try

    End Sub

    ''' <summary>
    ''' Sets d_price from the price source chosen by smony. Nothing here catches exceptions, so a
    ''' failed query or a non-numeric price reaches the caller.
    ''' </summary>
    Public Sub Deflt_price(ByVal matnamex As String, ByVal ac As String)
        'old price check
        'query of Selection1
        If smony = "0" Or smony = "1" Or smony = 2 Or smony = 3 Or smony = 4 Or smony = 5 Or smony = 10 Then
            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
            data_set34 = New DataSet()
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                If smony = "0" Then
                    pmony2 = data_row34("pro6")
                ElseIf smony = "1" Then
                    pmony2 = data_row34("pro5")
                ElseIf smony = 2 Then
                    pmony2 = data_row34("pro4")
                ElseIf smony = 3 Then
                    pmony2 = data_row34("pro3")
                ElseIf smony = 4 Then
                    pmony2 = data_row34("pro2")
                ElseIf smony = 5 Then
                    pmony2 = data_row34("pro1")
                ElseIf smony = 10 Then
                    pmony2 = data_row34("trem6")
                End If
            End If
        ElseIf smony = 6 Or smony = 7 Or smony = 8 Or smony = 9 Then
            'query of Selection2
            name34 = Modify_table(matnamex)
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)
            If smony = 6 Then
                ' smony 6: newest row with either of the two sale bkind values, taking lpay. With
                ' no such row it falls back to the item's pro6 in treetable1.
                query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 7 Then
                ' smony 7: newest row of any kind, taking its running mmed, or 0 when the table is
                ' empty.
                query34 = "select * from " & name34 & " order by bdate, orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("mmed")
                Else
                    pmony2 = "0"
                End If
            ElseIf smony = 8 Then
                ' smony 8: newest row with either purchase bkind, taking lsel, or 0 when there is
                ' none.
                query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lsel")
                Else
                    pmony2 = "0"
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 9 Then
                ' smony 9: like smony 6 but limited to account ac. Each Or group repeats the
                ' account test so it covers both bkind values, and pro6 is the fallback.
                query34 = "select * from " & name34 & " where acount = @acount and bkind = 'مبيع آجل' or acount = @acount and bkind ='مبيع نقدي'order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(ac, ""))
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
            End If
        End If
        ' An empty text becomes 0 before conversion. A smony value outside 0 to 10 assigns nothing
        ' here, so the previous pmony2 is used.
        If pmony2 = "" Then
            pmony2 = "0"
        End If
        ' Converts the text, rounds it with the countn format string and then converts back. A
        ' pmony2 of "12.345" with countn "N2" gives 12.35.
        d_price = CDec(CDbl(CDbl(pmony2).ToString(countn)))
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being cleared as well as on the one being set, so moving
    ''' between two grouped radio buttons runs Refdata twice.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub


    ''' <summary>
    ''' The shared tzkeer values are assigned before Form78 is created. Anything Form78 reads from
    ''' them while loading therefore sees this form's account, rate, date and TextBox3 text.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        tzkeer1 = ComboBox1.Text.Trim
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim
        Dim F78 As New Form78
        F78.Show()
    End Sub
    Private Sub Downpayment(ByVal scu As String)
        Try
            Dim data_set As New DataSet, data_adapter As SqlDataAdapter
            Dim strSQL, v79 As String
            ' Builds the payment table name from d_payment with the same three Modify_table passes
            ' used for item tables. It then selects rows for bill scu whose price column is the
            ' marker z.
            Dim nnn1 As String = Modify_table(d_payment)
            nnn1 = Modify_table(nnn1)
            nnn1 = Modify_table(nnn1)
            v79 = "z"
            strSQL = "select * from " & nnn1 & " where bnumber = @bnumber and price ='" & v79 & "'"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@bnumber", If(scu, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            first_update = "0"
            ' Exactly one matching row means a payment already exists. The button takes its edit
            ' caption and TextBox16 is loaded from amo, so a total of 500 with 200 paid shows 300
            ' in Label102. Zero rows or several rows take the add path, which computes the
            ' remainder from whatever TextBox16 already holds.
            If data_set.Tables(0).Rows.Count - 1 = "0" Then
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Button6.Text = "تعديل"
                first_update = 2
                pay_push = "1"
                data_row = data_set.Tables(0).Rows(0)
                Label99.Text = TextBox17.Text
                TextBox16.Text = data_row("amo")
                Label102.Text = CDbl(TextBox17.Text) - CDbl(TextBox16.Text)
            Else
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Label102.Text = CDbl(TextBox17.Text) - CDbl(TextBox16.Text)
                Button6.Text = "إضافة"
                first_update = 2
                pay_push = "1"
            End If
        Catch ex As Exception
            ' A non-numeric TextBox17 or TextBox16 makes the CDbl subtraction throw. In that case
            ' first_update stays 0 and only this message is shown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1404")
        End Try
    End Sub
End Class
