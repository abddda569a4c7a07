' Computes unit prices for a sales form and prepares its down-payment controls. Get_price and
' Deflt_price draw on the item record in treetable1, on a per-item history table, or on both, and
' leave their result in the shared d_price, rounded with the countn format. The per-item table
' name comes from passing the item's mcom through Modify_table three times. Get_price also sets
' cost, Pvat, vat_k and d_price_A as side results. Three radio buttons refresh through Refdata, a
' toolbar button copies the form's values into shared tzkeer fields before opening Form78, and
' Downpayment sets its controls according to whether a matching payment row exists.
Imports System.Data.SqlClient
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Dim z As Integer
    Dim matnamex As String
    Dim dates As String
    ''' <summary>
    ''' Raw price chosen by Deflt_price; being a form field, it keeps its value from an earlier call
    ''' when a branch finds nothing.
    ''' </summary>
    Dim pmony2 As String
    Dim name34 As String
    Dim i2 As Integer
    Dim mmed As Decimal

    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label

    ''' <summary>
    ''' t1 is the item number matched against mnumber, t2 the customer account matched against
    ''' bill2.acount, and t3 the price kind label in Arabic or English. The result goes to d_price
    ''' and nothing is returned; any exception is shown in a message box, leaving d_price as it
    ''' stood when the error occurred.
    ''' </summary>
    Public Sub Get_price(t1 As String, t2 As String, t3 As String)
        Try
            ' Without an account the per-customer price cannot be looked up, so the request is
            ' downgraded to the "Last sale" label in the language chosen by close_lan; for any
            ' other close_lan value t3 is left as it is.
            If (t2 = "" And t3 = "سعرآخر بيع للزبون") Or (t2 = "" And t3 = "Last sale customer") Then
                If close_lan = "1" Or close_lan = "3" Then
                    t3 = "آخر بيع"
                ElseIf close_lan = "2" Then
                    t3 = "Last sale"
                End If
            End If
            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            ' If(t1, "") turns a Nothing item number into an empty string, so the parameter never
            ' receives a null.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count() - 1
            ' Only an exact single match goes on; zero rows and duplicate item numbers both reach
            ' the Else that sets d_price to "0".
            If kk12 = "0" Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' trem35 is only a provisional cost, replaced below by the history table's mmed or
                ' by "0".
                cost = Val(data_row12("trem35"))
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' Dates are compared as "yyyy/MM/dd" strings, which sort like the dates
                ' themselves, so bas719, bas722 and bas725 must use that format; a date after
                ' bas725 always takes trem70 because the last condition holds for any value.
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
                ' The per-item table name is produced by three passes of Modify_table over mcom;
                ' each history branch below repeats the same derivation.
                name2 = Modify_table(data_row12("mcom"))
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' The newest row dated on or before the picker date, ties broken by orderz, gives
                ' the running mmed used as cost; with no such row cost becomes "0", which turns
                ' every markup-based price into 0.
                strSQL13 = "select top 1 * from " & name2 & " where bdate <= '" & datese_vat & "'order by bdate DESC,orderz DESC"
                data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count() - 1
                If kk13 < 0 Then
                    cost = "0"
                Else
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    cost = data_row13("mmed")
                End If

                ' pricing "0" means the pro columns hold fixed prices, while "1" means they are
                ' percentage markups on cost: for example, cost 50 with pro6 20 gives 50 +
                ' 50*20/100 = 60. Any other pricing value leaves d_price as an earlier call set
                ' it.
                If (data_row12("pricing")) = "0" Then
                    d_price = data_row12("pro6")
                ElseIf (data_row12("pricing")) = "1" Then
                    If cost > 0 Then
                        d_price = cost + ((cost * data_row12("pro6")) / 100)
                    Else
                        d_price = "0"
                    End If
                End If
                ' The pro6-based price is raised by sdnshow percent and rounded to two decimals,
                ' so 60 with sdnshow 10 gives 66.00; it is computed before t3 is examined, so it
                ' never depends on the chosen price kind.
                d_price_A = d_price + ((d_price * sdnshow) / 100)
                d_price_A = CDbl(CDec(d_price_A).ToString("N2"))
                ' Each kind maps to one column under the same fixed-or-markup rule: Customer pro6,
                ' Retail pro5, Export pro4, Distributor pro3, Half wholesale pro2, Wholesale pro1.
                ' A t3 matching no label keeps the pro6-based price.
                If (t3 = "مستهلك") Or (t3 = "Customer") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro6")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro6")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "مفرق") Or (t3 = "Retail") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro5")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro5")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "تصدير") Or (t3 = "Export") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro4")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "موزع") Or (t3 = "Distributor") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro3")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "1/2جملة") Or (t3 = "Half wholesale") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro2")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "جملة") Or (t3 = "Wholesale") Then
                    If (data_row12("pricing")) = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf (data_row12("pricing")) = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro1")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf (t3 = "آخر بيع") Or (t3 = "Last sale") Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' TOP 1 with descending order returns only the latest row whose mat11 is i1,
                    ' i2 or i18, so kk13 is 0 here and that row's ppu is the price; an empty
                    ' history falls back to pro6.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count() - 1
                    If kk13 < 0 Then
                        d_price = data_row12("pro6")
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf (t3 = "السعر الوسطي") Or (t3 = "Average price") Then
                    d_price = cost
                ElseIf (t3 = "آخر شراء") Or (t3 = "Last purchase") Then
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    ' All rows with either bkind value come back oldest first and the last row
                    ' read is the most recent, so its ppu is the price; with no rows the price is
                    ' 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "'" & " order by bdate,orderz"
                    data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count() - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    End If
                ElseIf (t3 = "سعرآخر بيع للزبون") Or (t3 = "Last sale customer") Then
                    ' AND binds tighter than OR, so each OR group repeats the account and item
                    ' tests, selecting this customer's bill16 i1, i2 or i18 rows for this item,
                    ' oldest first. The last row's lpay is used, or pro6 when the customer has
                    ' none.
                    query34 = "select * from bill2 where acount = @acount and bill16 = 'i1' and amo1 = @amo1 or acount = @acount and bill16 ='i2' and amo1 = @amo1 or acount = @acount and bill16 ='i18' and amo1 = @amo1 order by bdate,orderz asc"
                    sql_connection34 = New SqlClient.SqlConnection(CSUD)
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@amo1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count() - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34("lpay")
                    Else
                        d_price = data_row12("pro6")
                    End If
                End If
                ' The price is divided by the numeric value of TextBox1, so 60 with "2" gives 30,
                ' then rounded with the countn format. A non-numeric TextBox1 throws into the
                ' Catch; a zero yields an infinite or NaN Double that CDec rejects, also ending in
                ' the Catch with the unrounded quotient left in d_price.
                d_price = CDbl(d_price) / TextBox1.Text.Trim()
                d_price = CDbl(CDec(d_price).ToString(countn))
            Else
                d_price = "0"
            End If
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try
    End Sub
    ''' <summary>
    ''' Picks a default price for the item whose mcom (not mnumber) equals matnamex, according to
    ''' the global smony code, and stores it in d_price through pmony2; the parameter hides the form
    ''' field of the same name.
    ''' </summary>
    Public Sub Deflt_price(matnamex As String, ac As String)
        ' smony is compared both to strings and to numbers, which VB converts. Codes 0 to 5 pick
        ' pro6 down to pro1 and 10 picks trem6 from treetable1, while 6 to 9 read the per-item
        ' history table; any other code does no lookup.
        If smony = "0" Or smony = "1" Or smony = 2 Or smony = 3 Or smony = 4 Or smony = 5 Or smony = 10 Then
            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
            data_set34 = New DataSet
            data_adapter34.Fill(data_set34)
            ' When several items share the same mcom, the last returned row is the one used.
            kk34 = data_set34.Tables(0).Rows.Count() - 1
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
            name34 = Modify_table(matnamex)
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)
            If smony = 6 Then
                ' Code 6 takes rows whose bkind is one of the two literals, oldest first; the last
                ' row's lpay is the price, with treetable1's pro6 as the fallback when there are
                ' none.
                query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind =" & "'مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlClient.SqlConnection(CSUD)
                data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count() - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count() - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
                ' If the fallback also finds no item, pmony2 keeps its value from a previous call;
                ' only a blank value is reset here.
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 7 Then
                query34 = "select * from " & name34 & " order by bdate, orderz asc"
                sql_connection34 = New SqlClient.SqlConnection(CSUD)
                data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count() - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    ' Code 7 takes the mmed of the latest row of any kind, or 0 for an empty
                    ' table.
                    pmony2 = data_row34("mmed")
                Else
                    pmony2 = "0"
                End If
            ElseIf smony = 8 Then
                query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind =" & "'شراء آجل' order by bdate,orderz asc"
                sql_connection34 = New SqlClient.SqlConnection(CSUD)
                data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count() - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    ' Code 8 reads lsel, not lpay, from the latest row with either of its two
                    ' bkind literals.
                    pmony2 = data_row34("lsel")
                Else
                    pmony2 = "0"
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 9 Then
                ' Code 9 is code 6 limited to account ac; the account test appears in both OR
                ' groups because AND binds tighter than OR.
                query34 = "select * from " & name34 & " where acount = @acount" & " and bkind = 'مبيع آجل' or acount = @acount" & " and bkind =" & "'مبيع نقدي'order by bdate,orderz asc"
                sql_connection34 = New SqlClient.SqlConnection(CSUD)
                data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(ac, ""))
                data_set34 = New DataSet
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count() - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlClient.SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count() - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
            End If
        End If
        ' Every path ends here; a pmony2 still Nothing compares equal to "" in VB, so it also
        ' becomes "0".
        If pmony2 = "" Then
            pmony2 = "0"
        End If
        ' There is no Try in this method, so a non-numeric pmony2 makes CDec throw to the caller.
        d_price = CDbl(CDec(pmony2).ToString(countn))
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both for the button being checked and for the one being unchecked, so
    ''' switching between two of these three buttons runs Refdata twice.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Refdata()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Refdata()
    End Sub
    ''' <summary>
    ''' The combo text, TextBox1, the date as "yyyy/MM/dd", TextBox3 and a fixed tzkeer8 literal are
    ''' stored in shared fields first, then Form78 opens with Show, so this handler does not wait
    ''' for it to close.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        tzkeer1 = ComboBox1.Text.Trim()
        tzkeer8 = "مبيع"
        tzkeer2 = TextBox1.Text.Trim()
        dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        tzkeer3 = dates
        tzkeer4 = TextBox3.Text.Trim()
        Dim f As New Form78
        f.Show()
    End Sub
    ''' <summary>
    ''' Downpayment sets these to 2 and 1. first_update is reset to 0 only after the payment query
    ''' returns, so a failure in the Else branch's subtraction leaves it at 0.
    ''' </summary>
    Dim first_update As Integer
    Dim pay_push As Integer
    '***************************************************************
    Private Sub Downpayment(ByVal scu As String)
        Try
            Dim dt1 As New DataSet
            Dim i2 As Integer = 0
            Dim strSELECT, mmed As String
            Dim name344 As String = Modify_table(d_payment)
            name344 = Modify_table(name344)
            name344 = Modify_table(name344)
            Dim s As String = "z"
            strSELECT = "select * from " & name344 & " where bnumber = @bnumber and price ='" & s & "'"
            Dim data_adapter4 As New SqlClient.SqlDataAdapter(strSELECT, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@bnumber", If(scu, ""))
            dt1 = New DataSet
            data_adapter4.Fill(dt1)
            first_update = 0
            Dim rrr As Integer = dt1.Tables(0).Rows.Count - 1
            ' Only exactly one matching row counts as found. Its amo fills TextBox16, and Label102
            ' shows TextBox17 minus that amount, so 100 and 40 give 60.
            If rrr = "0" Then
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Button6.Text = "تعديل"
                first_update = 2
                pay_push = 1
                data_row = dt1.Tables(0).Rows(0)
                Label99.Text = TextBox17.Text
                TextBox16.Text = data_row("amo")
                Label102.Text = CDbl(TextBox17.Text) - CDbl(TextBox16.Text)
            Else
                TextBox23.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Label102.Text = CDbl(TextBox17.Text) - CDbl(TextBox16.Text)
                Button6.Text = "إضافة"
                first_update = 2
                pay_push = 1
            End If
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A1404")
        End Try
    End Sub
End Class
