' Recomputes and caches stock figures for one material row, then reads them back. Up_date_mat
' finds a single row in treetable1 and scans that material's own movement table. From it, it gets
' the running balance, the last lpay and lsel values and the last mmed value. It then sums the
' balance for each store listed in stores1 and writes all of these into trem columns of the same
' treetable1 row through Update_record60. chekkk later reads one of those cached columns, chosen
' by the shared wer_hous field, for a row matched by name or by any of its three codes, and can
' scale the figure by sub1 or sub2.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Security

Partial Public Class Form67
    Inherits Form

    ''' <summary>
    ''' Refreshes the cached totals of the treetable1 row that t1 identifies: t2 = 2 matches on
    ''' mcom, t2 = 1 on mnumber, trem10 or trem11. Nothing is written unless exactly one row
    ''' matches, and any exception is shown in a message box instead of propagating.
    ''' </summary>
    Sub Up_date_mat(ByVal t1 As String, ByVal t2 As Integer)

        Dim number_m As String
        Dim ds5 As DataSet
        Dim ds6 As DataSet
        Dim ds7 As DataSet
        Dim dr8 As DataRow
        Dim dr9 As DataRow
        Dim strsql22 As String
        Dim strsql23 As String
        Dim strsql24 As String
        Dim IC As Integer
        Dim KV As Integer
        ' store1 holds the running total for the store being scanned; store11 through store70 hold
        ' one total per store position, 35 slots in all, in snumber order.
        Dim store1 As Decimal
        Dim store11 As Decimal
        Dim store12 As Decimal
        Dim store13 As Decimal
        Dim store14 As Decimal
        Dim store15 As Decimal
        Dim store21 As Decimal
        Dim store22 As Decimal
        Dim store23 As Decimal
        Dim store24 As Decimal
        Dim store25 As Decimal
        Dim store31 As Decimal
        Dim store32 As Decimal
        Dim store33 As Decimal
        Dim store34 As Decimal
        Dim store35 As Decimal
        Dim store41 As Decimal
        Dim store42 As Decimal
        Dim store43 As Decimal
        Dim store44 As Decimal
        Dim store45 As Decimal
        Dim store51 As Decimal
        Dim store52 As Decimal
        Dim store53 As Decimal
        Dim store54 As Decimal
        Dim store55 As Decimal
        Dim store61 As Decimal
        Dim store62 As Decimal
        Dim store63 As Decimal
        Dim store64 As Decimal
        Dim store65 As Decimal
        Dim store66 As Decimal
        Dim store67 As Decimal
        Dim store68 As Decimal
        Dim store69 As Decimal
        Dim store70 As Decimal
        ' t5m is the overall balance, t6m and t7m the last lsel and lpay values seen, and t8m the
        ' mmed value of the last movement.
        Dim t3m As String
        Dim t4m As String
        Dim t5m As Decimal
        Dim t6m As Decimal
        Dim t7m As Decimal
        Dim t8m As Decimal

        Try


            ds6 = New DataSet
            ds7 = New DataSet
            ds5 = New DataSet


            ' Any other t2 leaves the query text unset, so Fill below throws and the catch block
            ' reports it.
            If t2 = 2 Then
                strsql22 = "select * from treetable1 where mcom = @t1 "
            ElseIf t2 = 1 Then
                strsql22 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1 "
            End If

            Dim data_adapter4 As SqlDataAdapter = New SqlDataAdapter(strsql22, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))

            ds5 = New DataSet
            data_adapter4.Fill(ds5)

            ' KV is the last row index, so KV = 0 means exactly one match; zero rows (-1) or
            ' several rows skip the whole update.
            KV = ds5.Tables(0).Rows.Count - 1


            If KV = 0 Then

                dr9 = ds5.Tables(0).Rows(KV)


                ' number_m is the key that Update_record60 later uses to locate the row to write.
                number_m = dr9.Item("mnumber")

                t4m = dr9.Item("mcom")
                ' The mcom value, after Modify_table, is concatenated into the SQL as a table
                ' name, so it is not sent as a parameter the way t1 is.
                t4m = Modify_table(t4m)
                t5m = 0
                t6m = 0
                t7m = 0
                t4m = Modify_table(t4m)

                t4m = Modify_table(t4m)

                ' Ordering by bdate then orderz puts the most recent movement last, which is where
                ' t8m comes from and which lpay or lsel value survives the loop.
                strsql23 = "select * from " & t4m & " order by bdate,orderz "

                Dim data_adapter5 As SqlDataAdapter = New SqlDataAdapter(strsql23, CSUD)

                ds6 = New DataSet
                data_adapter5.Fill(ds6)

                IC = ds6.Tables(0).Rows.Count - 1
                If IC >= 0 Then


                    For i = 0 To IC

                        dr8 = ds6.Tables(0).Rows(i)

                        ' Example: movements (a_in 10, a_out 0, lsel 5) then (a_in 0, a_out 4,
                        ' lpay 3) give t5m = 6, t6m = 5 and t7m = 3. A row with both quantities
                        ' zero takes the first branch and updates t7m.
                        t5m = t5m + Val(dr8.Item("a_in")) - Val(dr8.Item("a_out"))
                        If Val(dr8.Item("a_in")) = 0 Then
                            t7m = Val(dr8.Item("lpay"))
                        ElseIf Val(dr8.Item("a_out")) = 0 Then
                            t6m = Val(dr8.Item("lsel"))
                        End If

                        If i = IC Then

                            t8m = Val(dr8.Item("mmed"))

                            ' t8m is replaced by the countn-formatted text, which is converted
                            ' back to Decimal on assignment.
                            t8m = Format(t8m, countn)

                        End If

                    Next

                Else

                    ' With no movements, every figure written back is zero.
                    t5m = 0
                    t8m = 0
                    t7m = 0
                    t6m = 0

                End If

                ' Stores are ordered by snumber so each store always lands in the same slot and
                ' trem column.
                strsql23 = "select * from stores1 order by snumber asc"
                Dim data_adapter6 As SqlDataAdapter = New SqlDataAdapter(strsql23, CSUD)

                ds6 = New DataSet
                data_adapter6.Fill(ds6)

                IC = ds6.Tables(0).Rows.Count - 1
                If IC >= 0 Then

                    For i = 0 To IC

                        dr8 = ds6.Tables(0).Rows(i)

                        t3m = dr8.Item("sname")


                        store1 = 0
                        ' Queries the same movement table as above, restricted to rows whose place
                        ' equals the store's sname; the name goes in as a parameter, while the
                        ' table name is still concatenated.
                        strsql24 = "select * from " & t4m & " where place = @place order by bdate,orderz "

                        Dim data_adapter7 As SqlDataAdapter = New SqlDataAdapter(strsql24, CSUD)
                        data_adapter7.SelectCommand.Parameters.AddWithValue("@place", If(t3m, ""))

                        ds7 = New DataSet
                        data_adapter7.Fill(ds7)

                        For j = 0 To ds7.Tables(0).Rows.Count - 1

                            dr9 = ds7.Tables(0).Rows(j)

                            ' Each store's balance uses the same in-minus-out sum as t5m, limited
                            ' to that store's rows.
                            store1 = store1 + Val(dr9.Item("a_in")) - Val(dr9.Item("a_out"))


                        Next

                        ' The store's position i in snumber order picks the slot; stores past the
                        ' 35th (i > 34) are summed, but their total is not kept.
                        If i = 0 Then
                            store11 = store1
                        ElseIf i = 1 Then
                            store12 = store1
                        ElseIf i = 2 Then
                            store13 = store1
                        ElseIf i = 3 Then
                            store14 = store1
                        ElseIf i = 4 Then
                            store15 = store1
                        ElseIf i = 5 Then
                            store21 = store1
                        ElseIf i = 6 Then
                            store22 = store1
                        ElseIf i = 7 Then
                            store23 = store1
                        ElseIf i = 8 Then
                            store24 = store1
                        ElseIf i = 9 Then
                            store25 = store1
                        ElseIf i = 10 Then
                            store31 = store1
                        ElseIf i = 11 Then
                            store32 = store1
                        ElseIf i = 12 Then
                            store33 = store1
                        ElseIf i = 13 Then
                            store34 = store1
                        ElseIf i = 14 Then
                            store35 = store1
                        ElseIf i = 15 Then
                            store41 = store1
                        ElseIf i = 16 Then
                            store42 = store1
                        ElseIf i = 17 Then
                            store43 = store1
                        ElseIf i = 18 Then
                            store44 = store1
                        ElseIf i = 19 Then
                            store45 = store1
                        ElseIf i = 20 Then
                            store51 = store1
                        ElseIf i = 21 Then
                            store52 = store1
                        ElseIf i = 22 Then
                            store53 = store1
                        ElseIf i = 23 Then
                            store54 = store1
                        ElseIf i = 24 Then
                            store55 = store1
                        ElseIf i = 25 Then
                            store61 = store1
                        ElseIf i = 26 Then
                            store62 = store1
                        ElseIf i = 27 Then
                            store63 = store1
                        ElseIf i = 28 Then
                            store64 = store1
                        ElseIf i = 29 Then
                            store65 = store1
                        ElseIf i = 30 Then
                            store66 = store1
                        ElseIf i = 31 Then
                            store67 = store1
                        ElseIf i = 32 Then
                            store68 = store1
                        ElseIf i = 33 Then
                            store69 = store1
                        ElseIf i = 34 Then
                            store70 = store1

                        End If

                    Next

                Else

                    ' Reached only when stores1 is empty; the locals already start at zero, so
                    ' this just makes the zero write explicit.
                    store11 = 0
                    store12 = 0
                    store13 = 0
                    store14 = 0
                    store15 = 0
                    store15 = 0
                    store21 = 0
                    store22 = 0
                    store23 = 0
                    store24 = 0
                    store25 = 0
                    store31 = 0
                    store32 = 0
                    store33 = 0
                    store34 = 0
                    store35 = 0
                    store41 = 0
                    store42 = 0
                    store43 = 0
                    store44 = 0
                    store45 = 0
                    store51 = 0
                    store52 = 0
                    store53 = 0
                    store54 = 0
                    store55 = 0
                    store61 = 0
                    store62 = 0
                    store63 = 0
                    store64 = 0
                    store65 = 0
                    store66 = 0
                    store67 = 0
                    store68 = 0
                    store69 = 0
                    store70 = 0


                End If
                ' Arguments are column and value pairs: trem34 balance, trem35 mmed, trem36 lsel,
                ' trem37 lpay, trem41 to trem55 for the first 15 stores and trem71 to trem90 for
                ' the next 20. The row is keyed by mnumber = number_m.
                Update_record60("treetable1", "trem34", t5m, "trem35", t8m, "trem36", t6m, "trem37", t7m, "trem41", _
                store11, "trem42", store12, "trem43", store13, "trem44", store14, _
                              "trem45", store15, "trem46", store21, "trem47", store22, "trem48", store23, "trem49", store24, "trem50", store25, "trem51", store31, "trem52", store32, "trem53", store33, "trem54", store34, "trem55", store35, "trem71", _
                              store41, "trem72", store42, "trem73", store43, "trem74", store44, "trem75", store45, "trem76", store51, "trem77", store52, "trem78", store53, "trem79", store54, "trem80", store55, "trem81", store61, "trem82", store62, "trem83", store63, "trem84", store64, "trem85", store65, "trem86", store66, "trem87", store67, "trem88", store68, "trem89", store69, "trem90", store70, "mnumber", number_m)
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), (MsgBoxStyle.Exclamation), "DorroRio - A4975")
        End Try


    End Sub

    ''' <summary>
    ''' Returns a stock figure for one treetable1 row. With t1 = 1 it matches name1 against mname or
    ''' number1 against any of the three codes; with t1 = 2 it matches number1 only. The result is 0
    ''' when no single row matches, and Nothing when the row's mchek is "4". Query state lives in
    ''' class-level fields, so each call overwrites the previous call's adapter, data set and row.
    ''' </summary>
    Function chekkk(ByVal t1 As String, ByVal number1 As String, ByVal name1 As String)

        Dim store1 As Decimal
        ' t1 is a String compared with numbers through implicit conversion. Any value other than 1
        ' or 2 leaves strSQL39 holding whatever text an earlier call put there.
        If t1 = 1 Then

            strSQL39 = "select * from treetable1 where mname = @name1 or mnumber = @number1 or trem10 = @number1 or trem11 = @number1"

        ElseIf t1 = 2 Then

            strSQL39 = "select * from treetable1 where mnumber = @number1 or trem10 = @number1 or trem11 = @number1"

        End If

        data_adapter39 = New SqlDataAdapter(strSQL39, CSUD)
        data_adapter39.SelectCommand.Parameters.AddWithValue("@name1", If(name1, ""))
        data_adapter39.SelectCommand.Parameters.AddWithValue("@number1", If(number1, ""))

        data_set39 = New DataSet

        data_adapter39.Fill(data_set39)

        kk39 = data_set39.Tables(0).Rows.Count - 1


        ' Same rule as in Up_date_mat: exactly one matching row is required.
        If kk39 = "0" Then

            data_row39 = data_set39.Tables(0).Rows(kk39)
            If data_row39.Item("mchek") = "4" Then

                ' Leaving here returns Nothing, not 0, because the function's return value has not
                ' been set yet.
                Exit Function

            End If

            ' ul and ll are shared fields, so callers can read the row's limits after this call.
            ' They keep their old values when the function exits before this point.
            ul = data_row39.Item("ulimit")
            ll = data_row39.Item("llimit")


            Dim sub1 As Decimal = data_row39.Item("sub1")
            Dim sub2 As Decimal = data_row39.Item("sub2")
            Dim unit1_m As String = data_row39.Item("unite1")
            Dim unit2_m As String = data_row39.Item("unite2")
            Dim unit3_m As String = data_row39.Item("unite3")
            Dim name_m As String = data_row39.Item("mname")
            Dim chek_m As String = data_row39.Item("mchek")
            Dim med_m As Decimal = Val(data_row39.Item("trem34"))

            ' wer_hous picks which cached column to read: trem34 is the overall balance written by
            ' Up_date_mat, and trem41 to trem55 are the first 15 stores. Any other value,
            ' including the trem71 to trem90 columns, leaves store1 at 0.
            If wer_hous = "trem34" Then

                store1 = Val(data_row39.Item("trem34"))

            ElseIf wer_hous = "trem41" Then

                store1 = Val(data_row39.Item("trem41"))

            ElseIf wer_hous = "trem42" Then

                store1 = Val(data_row39.Item("trem42"))

            ElseIf wer_hous = "trem43" Then

                store1 = Val(data_row39.Item("trem43"))

            ElseIf wer_hous = "trem44" Then

                store1 = Val(data_row39.Item("trem44"))

            ElseIf wer_hous = "trem45" Then

                store1 = Val(data_row39.Item("trem45"))

            ElseIf wer_hous = "trem46" Then

                store1 = Val(data_row39.Item("trem46"))

            ElseIf wer_hous = "trem47" Then

                store1 = Val(data_row39.Item("trem47"))
            ElseIf wer_hous = "trem48" Then

                store1 = Val(data_row39.Item("trem48"))

            ElseIf wer_hous = "trem49" Then

                store1 = Val(data_row39.Item("trem49"))

            ElseIf wer_hous = "trem50" Then

                store1 = Val(data_row39.Item("trem50"))
            ElseIf wer_hous = "trem51" Then

                store1 = Val(data_row39.Item("trem51"))

            ElseIf wer_hous = "trem52" Then

                store1 = Val(data_row39.Item("trem52"))

            ElseIf wer_hous = "trem53" Then

                store1 = Val(data_row39.Item("trem53"))
            ElseIf wer_hous = "trem54" Then

                store1 = Val(data_row39.Item("trem54"))

            ElseIf wer_hous = "trem55" Then

                store1 = Val(data_row39.Item("trem55"))

            End If

            ' With t1 = 2 the figure is scaled by the code that matched: a trem10 match divides by
            ' sub1, and a trem11 match divides by sub2. Example: a balance of 24 with sub1 = 12
            ' returns 2 for a trem10 match. A zero divisor throws, and nothing here catches it.
            ' With t1 = 1 the raw figure is returned.
            If t1 = 2 Then
                If number1 = data_row39.Item("mnumber") Then

                    store1 = store1
                ElseIf number1 = data_row39.Item("trem10") Then
                    store1 = store1 / sub1

                ElseIf number1 = data_row39.Item("trem11") Then

                    store1 = store1 / sub2

                End If
            End If

        End If
        ' The function declares no return type, so it returns Object and callers receive a boxed
        ' Decimal here.
        chekkk = store1

    End Function

End Class
