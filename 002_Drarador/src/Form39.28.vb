' Builds an inventory report into the inven table, one row per item, from each item's movement
' table. gmat writes a whole row in one insert: the total quantity, the per-store balances, the
' purchase quantity and a price chosen by price1. mdraw fills a row one store at a time instead.
' It inserts the row on the first call for an item and updates it on later calls, with kkkkk and
' collec1 carrying that state across calls. Both number rows through the shared counter drow_39,
' tag them with tarkhname, and read the date window from strtdate and enddate.
Imports System.Data.SqlClient

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' gmat1 for all stores: the item's movements between strtdate and enddate in every store are
    ''' summed into amo, and each store's own balance goes to its column in ListBox10's order
    ''' (place, place1 to place15, then place17 on, since place16 holds the purchase quantity).
    ''' </summary>
    Sub gmat(ByVal t1 As String, ByVal t2 As String, _
       ByVal p1 As Decimal, ByVal p2 As Decimal, ByVal p3 As Decimal, ByVal p4 As Decimal, ByVal p5 As Decimal, ByVal p6 As Decimal, ByVal mot As Integer, ByVal price1 As Integer _
       , ByVal t3 As String, ByVal t4 As String)
        Dim table10 As String
        Dim som1, som2, meghdar, last_prc, prc, Kol_price As Decimal
        Dim pl(20) As String
        Dim sto(20) As Decimal
        Dim ind As Integer
        som1 = 0
        som2 = 0
        meghdar = 0
        Try
            ' The item code passes through Modify_table three times to give the name of its
            ' movement table; mdraw builds the name the same way.
            table10 = Modify_table(t1)
            table10 = Modify_table(table10)
            table10 = Modify_table(table10)
            ' The latest row on or before enddate, ordered by date then orderz, supplies mmed as
            ' the last price; with no such row last_prc is 0.
            query303 = "select top 1 * from " & table10 & " where bdate <= @enddate order by bdate DESC,orderz DESC"
            data_adapter303 = New SqlDataAdapter(query303, Module1.CSUD)
            data_adapter303.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set303 = New DataSet
            data_adapter303.Fill(data_set303)
            kk303 = data_set303.Tables(0).Rows.Count - 1
            If kk303 >= 0 Then
                data_row303 = data_set303.Tables(0).Rows(kk303)
                last_prc = Val(data_row303("mmed"))
            Else
                last_prc = 0
            End If

            query30 = "Select * from " & table10 & " where bdate >= @strtdate and bdate <= @enddate order by bdate ,orderz"
            data_adapter30 = New SqlDataAdapter(query30, Module1.CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter30.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' Every movement in the window adds a_in minus a_out to the item total, and also to
            ' the store whose name exactly matches the row's place in ListBox10. For example, a
            ' store at index 3 with rows of 10 in and 4 out ends with sto(3) = 6. Places not in
            ' the list, or at an index above 20, count only in the total.
            For r As Integer = 0 To kk30
                data_row30 = data_set30.Tables(0).Rows(r)
                som2 = som2 + Val(data_row30("a_in")) - Val(data_row30("a_out"))
                ind = ListBox10.FindStringExact(data_row30("place").ToString.Trim)
                If ind >= 0 And ind <= 20 Then
                    sto(ind) = sto(ind) + Val(data_row30("a_in")) - Val(data_row30("a_out"))
                End If
                ' Only rows whose mat11 is one of these five codes add their a_in to som1, which
                ' is written as the purchase quantity.
                If data_row30("mat11") = "i11" Or data_row30("mat11") = "i5" Or data_row30("mat11") = "i6" Or data_row30("mat11") = "i13" Or data_row30("mat11") = "i15" Then
                    som1 = som1 + Val(data_row30("a_in"))
                End If
            Next
            meghdar = som2
            ' Quantities are rounded by formatting them with countn and parsing the text back.
            meghdar = CDbl(meghdar.ToString(countn))
            som1 = CDbl(som1.ToString(countn))
            ' Slots past the last ListBox10 item become empty strings, so unused store columns are
            ' written blank rather than as zero.
            For ind = 0 To 20
                If ind < ListBox10.Items.Count Then
                    pl(ind) = CDbl(sto(ind).ToString(countn))
                Else
                    pl(ind) = ""
                End If
            Next

            ' price1 1 uses the last recorded price, and 2 to 7 pick p1 to p6; any other value
            ' leaves prc at 0, so the total is 0.
            If price1 = 1 Then
                prc = last_prc
            ElseIf price1 = 2 Then
                prc = p1
            ElseIf price1 = 3 Then
                prc = p2
            ElseIf price1 = 4 Then
                prc = p3
            ElseIf price1 = 5 Then
                prc = p4
            ElseIf price1 = 6 Then
                prc = p5
            ElseIf price1 = 7 Then
                prc = p6
            End If
            Kol_price = meghdar * prc

            ' mot 1 writes a row only for a nonzero quantity and rounds price and total with
            ' countn. mot 0 writes every item and formats only the nonzero values with count. Any
            ' other mot writes nothing.
            If mot = 1 Then
                If meghdar <> 0 Then
                    prc = CDbl(prc.ToString(countn))
                    Kol_price = CDbl(Kol_price.ToString(countn))
                    drow_39 = drow_39 + 1
                    insert_record2("inven", t3, t4, t1, meghdar, t2, pl(0), prc, Kol_price, pl(1), pl(2), pl(3), pl(4), pl(5), pl(6), pl(7), pl(8), pl(9), pl(10), pl(11), pl(12), pl(13), pl(14), pl(15), som1, pl(16), pl(17), pl(18), pl(19), pl(20), 0, 0, tarkhname, drow_39)
                End If

            ElseIf mot = 0 Then
                If prc <> 0 Then
                    prc = Format(prc, count)
                End If
                If Kol_price <> 0 Then
                    Kol_price = Format(Kol_price, count)
                End If

                drow_39 = drow_39 + 1
                insert_record2("inven", t3, t4, t1, meghdar, t2, pl(0), prc, Kol_price, pl(1), pl(2), pl(3), pl(4), pl(5), pl(6), pl(7), pl(8), pl(9), pl(10), pl(11), pl(12), pl(13), pl(14), pl(15), som1, pl(16), pl(17), pl(18), pl(19), pl(20), 0, 0, tarkhname, drow_39)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1132")
        End Try

    End Sub

    ''' <summary>
    ''' Draws item mat's balance in store sto (ListBox10 index ind) into the item's inven row. The
    ''' first store drawn for an item writes the row and keeps its number in kkkkk; collec1 carries
    ''' the item's total over its stores until mdraw1/2/3 reset both.
    ''' </summary>
    Sub mdraw(ByVal mat As String, ByVal sto As String, ByVal ind As Integer)
        Dim table10, col As String
        Dim qty As Decimal
        Try
            table10 = Modify_table(mat)
            table10 = Modify_table(table10)
            table10 = Modify_table(table10)
            ' Only this item's movements in store sto within the window are summed; qty starts at
            ' 0 on each call.
            query30 = "Select * from " & table10 & " where place = @sto and bdate >= @strtdate and bdate <= @enddate"
            data_adapter30 = New SqlDataAdapter(query30, Module1.CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@sto", If(sto, ""))
            data_adapter30.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter30.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk30
                data_row30 = data_set30.Tables(0).Rows(r)
                qty = qty + Val(data_row30("a_in")) - Val(data_row30("a_out"))
            Next
            qty = CDbl(qty.ToString(countn))
            ' collec1 keeps the running total over the stores drawn so far for this item, and that
            ' total is written to amo on each call.
            collec1 = collec1 + qty

            ' kkkkk at 0 means no row exists yet for this item. Its number, name and unit come
            ' from treetable1, or stay blank if the code is not found. A row with empty store
            ' columns is then inserted, and its number is kept in kkkkk for later calls.
            If kkkkk = 0 Then
                query303 = "select * from treetable1 where mcom = @mcom"
                data_adapter303 = New SqlDataAdapter(query303, Module1.CSUD)
                data_adapter303.SelectCommand.Parameters.AddWithValue("@mcom", If(mat, ""))
                data_set303 = New DataSet
                data_adapter303.Fill(data_set303)
                Dim numb, nam, unit As String
                numb = "" : nam = "" : unit = ""
                If data_set303.Tables(0).Rows.Count > 0 Then
                    data_row303 = data_set303.Tables(0).Rows(0)
                    numb = data_row303("mnumber").ToString
                    nam = data_row303("mname").ToString
                    unit = data_row303("unite1").ToString
                End If
                drow_39 = drow_39 + 1
                kkkkk = drow_39
                insert_record2("inven", numb, nam, mat, 0, unit, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", "", "", "", tarkhname, kkkkk)
            End If

            ' Store index ind heads place, place1 to place15, then place17 on (place16 is the
            ' purchase quantity), as the DisplayResults layouts show them.
            If ind = 0 Then
                col = "place"
            ElseIf ind <= 15 Then
                col = "place" & ind
            Else
                col = "place" & (ind + 1)
            End If
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSQD)
        Catch ex As Exception
            ' Any error before the update shows the item code and returns, so col and the
            ' connection are always set when the update runs.
            MsgBox(ex.Message & " " & mat, MsgBoxStyle.Exclamation, "DorroRio - A1132")
            Exit Sub
        End Try
        ' The row is found by place24 and place25, which match tarkhname and the row number passed
        ' last to insert_record2. The column name is joined into the text and comes only from the
        ' three fixed forms above.
        Dim sc As New SqlCommand("update inven set amo = @amo, " & col & " = @qty where place24 = @place24 and place25 = @place25", oCmd.Connection)
        sc.Parameters.AddWithValue("@amo", collec1.ToString)
        sc.Parameters.AddWithValue("@qty", qty.ToString)
        sc.Parameters.AddWithValue("@place24", tarkhname & "")
        sc.Parameters.AddWithValue("@place25", kkkkk.ToString)
        Try
            oCmd.Connection.Open()
            sc.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2215")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
