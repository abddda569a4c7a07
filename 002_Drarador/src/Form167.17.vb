' Handles the search box's focus and keys, and works out an item's unit price for a chosen price
' tier. Get_price reads the item row from treetable1 and sets the VAT rate from the invoice date.
' It takes a default price, then lets the tier name replace it with a fixed price, a cost markup,
' or a recent purchase or sale price from transaction tables. It returns nothing: results go into
' shared fields such as d_price, d_price_A, Pvat, vat_k and dd, which callers read afterwards.
Imports System.Data
Imports System.Data.SqlClient
Imports system.IO
Imports System.Drawing.Printing

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaving the text box moves focus into ListView7 when the View check passes, so arrow keys
    ''' carry on in the result list.
    ''' </summary>
    Private Sub TextBox9_Leave(sender As Object, e As EventArgs) Handles TextBox9.Leave
        If ListView7.View = True Then
            ListView7.Select()
            ListView7.Focus()
        End If
    End Sub
    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        Try
            ' Enter is ignored here; Escape resets the search by clearing the text, emptying the
            ' list and hiding it.
            If e.KeyChar = vbCr Then
            ElseIf (e.KeyChar = Chr(27)) Then
                TextBox9.Text = ""
                ListView7.Items.Clear()
                ListView7.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A5455")
        End Try
    End Sub
    Public Sub Get_price(t1 As String, t2 As String, t3 As String)
        Try
            ' With no account, a customer last-sale tier cannot be resolved, so it is rewritten to
            ' the generic last-sale name for the current close_lan language, which the branch at
            ' the Arabic/English last-sale test then catches.
            If (t2 = "" And t3 = Form115.Label34.Text) Or (t2 = "" And t3 = "Last sale customer") Then
                If close_lan = "1" Or close_lan = 3 Then
                    t3 = "آخر بيع"
                ElseIf close_lan = 2 Then
                    t3 = "Last sale"
                End If
            End If
            strsql12 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' kk12 is the last row index, so only exactly one matching item row (kk12 = 0) is
            ' priced; no match or several matches fall through to "0".
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' cost is the base for markup pricing and is the whole answer for the
                ' average-price tier.
                cost = Val(data_row12.Item("trem35"))
                ' Format gives a zero-padded, year-first date, so comparing it with the bas
                ' thresholds follows date order; the first threshold not yet passed picks one of
                ' four VAT columns.
                datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If datese_vat <= bas719 Then
                    Pvat = Val(data_row12.Item("trem61"))  'D1
                ElseIf datese_vat <= bas722 Then
                    Pvat = Val(data_row12.Item("trem68")) 'D2
                ElseIf datese_vat <= bas725 Then
                    Pvat = Val(data_row12.Item("trem69")) 'D3
                Else
                    Pvat = Val(data_row12.Item("trem70"))  'D4
                End If
                vat_k = Val(data_row12.Item("trem62"))
                ' With pricing "0" the pro column is the price itself. With "1" it is a percentage
                ' over cost, e.g. cost 80 and pro6 25 give 80 + 80*25/100 = 100. A cost of zero or
                ' less gives "0".
                If data_row12.Item("pricing") = "0" Then
                    d_price = data_row12.Item("pro6")
                ElseIf data_row12.Item("pricing") = "1" Then
                    If cost > 0 Then
                        d_price = cost + ((cost * data_row12.Item("pro6")) / 100)
                    Else
                        d_price = "0"
                    End If
                End If
                ' d_price_A is the default price plus sdnshow percent, as two-decimal text, e.g.
                ' 100 with sdnshow 15 gives "115.00".
                d_price_A = d_price + ((d_price * sdnshow) / 100)
                d_price_A = d_price_A.ToString("N2")
                ' dd keeps the default (pro6-based) price before any tier overrides d_price.
                dd = d_price
                vat_k = Val(data_row12.Item("trem62"))
                ' Each fixed tier uses its own column: Customer pro6, Retail pro5, Export pro4,
                ' Distributor pro3, Half wholesale pro2, Wholesale pro1. An unmatched t3 keeps the
                ' default price from above.
                If t3 = Form115.Label30.Text Or t3 = "Customer" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro6")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro6")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = Form115.Label29.Text Or t3 = "Retail" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro5")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro5")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = Form115.Label27.Text Or t3 = "Export" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro4")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro4")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = Form115.Label1070.Text Or t3 = "Distributor" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro3")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro3")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = Form115.Label28.Text Or t3 = "Half wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro2")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro2")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = Form115.Label26.Text Or t3 = "Wholesale" Then
                    If data_row12.Item("pricing") = "0" Then
                        d_price = data_row12.Item("pro1")
                    ElseIf data_row12.Item("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12.Item("pro1")) / 100)
                        Else
                            d_price = "0"
                        End If
                    End If
                ElseIf t3 = "آخر بيع" Or t3 = "Last sale" Then
                    ' The item's mcom value goes through Modify_table three times to get the name
                    ' of its transaction table.
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    ' Sorting newest first with top 1 leaves kk13 at 0 or -1. With no i1/i2/i18
                    ' rows, the raw pro6 value is used without any markup.
                    strSQL13 = "select top 1 * from " & name2 & " where mat11 = 'i1' or mat11 = 'i2' or mat11 = 'i18' order by bdate DESC,orderz DESC"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = data_row12.Item("pro6")
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = Form115.Label1056.Text Or t3 = "Average price" Then
                    d_price = cost
                ElseIf t3 = Form115.Label32.Text Or t3 = "Last purchase" Then
                    ' Purchases are sorted oldest first, so the last row index is the latest
                    ' purchase. With no purchases the price is "0".
                    name2 = Modify_table(data_row12.Item("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 < 0 Then
                        d_price = "0"
                    Else
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13.Item("ppu")
                    End If
                ElseIf t3 = Form115.Label19.Text Or t3 = "Last sale customer" Then

                    ' Lists this account's i1/i2/i18 bill2 lines for the item in ascending date
                    ' and order, so the last row is the customer's most recent sale and its lpay
                    ' is taken. Otherwise the raw pro6 is used.
                    query34 = "select * from bill2 where acount = @acount and bill16 = 'i1' and amo1 = @amo1 or acount = @acount and bill16 ='i2' and amo1 = @amo1 or acount = @acount and bill16 ='i18' and amo1 = @amo1 order by bdate,orderz asc"
                    sql_connection34 = New SqlConnection(CSUD)
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(t2, ""))
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@amo1", If(t1, ""))
                    data_set34 = New DataSet
                    data_adapter34.Fill(data_set34)
                    da34 = data_set34.Tables(0).Rows.Count - 1
                    If da34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(da34)
                        d_price = data_row34.Item("lpay")
                    Else
                        d_price = data_row12.Item("pro6")
                    End If

                End If
                ' The chosen price is divided by the number in TextBox1, e.g. 120 with "12" gives
                ' 10.
                d_price = d_price / TextBox1.Text.Trim

                d_price = Convert.ToDouble(d_price)
                ' The result is stored as text in the countn format, so callers receive a
                ' formatted string, not a number.
                d_price = d_price.ToString(countn)

            Else
                ' Reached when the item lookup did not return exactly one row.
                d_price = "0"
            End If
        Catch ex As Exception
            ' Any error is shown in a message box, and d_price may be left with a value from a
            ' step before the failure.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2657")
        End Try

    End Sub
End Class
