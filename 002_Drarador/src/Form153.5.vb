' Reconciles one account's ledger rows against the daily table and provides grid and database
' helpers for Form153. chhhhk reads the account's rows in the shared date range strtdate..enddate
' and checks each one against daily entries. It returns a status text and leaves the kind and
' number of the offending voucher in the shared txtx1. It reuses the shared adapters, datasets and
' counters (data_adapter9–12, kk9–12), so calls must not overlap. The remaining routines number
' and colour DataGridView rows, insert a twelve-value record, delete rows from a named table and
' close the form; each database routine opens its own connection from CSUD and shows failures in a
' message box.
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Security.Cryptography


Partial Public Class Form153
    Inherits System.Windows.Forms.Form






    ''' <summary>
    ''' Returns the status for account t1: matched, duplicate or unmatched. It has no As clause, so
    ''' the result is an Object. After an exception it returns whatever chhhhk already held, which
    ''' is Nothing if nothing was assigned yet.
    ''' </summary>
    Function chhhhk(ByVal t1 As String)

        Dim t2 As String

        Dim decm As Decimal
        Dim hama As Integer



        Try

            ' Account bas578 and the stock-at-end account are never checked against daily; they
            ' report matched at once with txtx1 cleared.
            If t1 = bas578 Or t1 = "بضاعة آخر مدة  -1005" Then
                t2 = "مطابق"
                txtx1 = ""
                chhhhk = t2
                Exit Try
            End If

            If t1 = "البنك العربي الوطني  -013301" Then
                t1 = t1
            End If

            Dim t111 As String
            ' The account name goes through Modify_table three times in a row. The result is
            ' spliced into the SQL as a table name, so a table with that name must exist or the
            ' Fill below lands in Catch.
            t111 = Modify_table(t1)
            t111 = Modify_table(t111)
            t111 = Modify_table(t111)

            ' Rows are checked by date, then orderz, then bkind descending. This order matters
            ' because the status is overwritten on every checked row.
            strSQL9 = "select * from " + t111 + " WHERE dedate >= @strtdate and dedate <= @enddate order by dedate asc, orderz asc, bkind desc "

            data_adapter9 = New SqlClient.SqlDataAdapter(strSQL9, CSUD)
            ' strtdate and enddate are shared fields; a Nothing value is bound as an empty string.
            data_adapter9.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter9.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set9 = New DataSet
            data_adapter9.Fill(data_set9)
            ' kk9 is the index of the last row, or -1 when the range has no rows.
            kk9 = data_set9.Tables(0).Rows.Count - 1

            If kk9 >= 0 Then

                Dim acc_name As String
                Dim t3 As String
                Dim t4 As String
                Dim t5 As String

                Dim t6 As String
                Dim t7 As String
                Dim t8 As Integer
                Dim t9 As String
                Dim t10 As String

                Dim m1 As Integer

                ' t2 is overwritten for every checked row. The returned value is therefore the
                ' last row's status unless an unmatched row stops the loop early, and a duplicate
                ' found on an earlier row is replaced if a later row matches.
                For i9 As Integer = 0 To kk9
                    data_row9 = data_set9.Tables(0).Rows(i9)

                    ' Each column is assigned straight to a String or Integer, so a DBNull value
                    ' throws and ends the whole check in Catch.
                    t6 = data_row9.Item("debt")
                    t7 = data_row9.Item("credit")
                    t3 = data_row9.Item("bnumber")
                    t4 = data_row9.Item("bkind")
                    t5 = data_row9.Item("acunt11")
                    t9 = data_row9.Item("acunt15")
                    t10 = data_row9.Item("dedate")
                    t8 = data_row9.Item("serial")

                    acc_name = t4 & " " & t3

                    ' For account m_fm, consecutive rows that share a bnumber are checked only
                    ' once, because hama holds the last voucher number seen. For example, numbers
                    ' 7, 7, 8 check the first and third rows. bnumber must convert to Integer
                    ' here.
                    If i9 = 0 And t1 = m_fm Then
                        m1 = t3
                        hama = m1
                    ElseIf i9 > 0 And t1 = m_fm Then
                        m1 = t3
                        If hama <> m1 Then
                            hama = m1
                        Else

                            Continue For
                        End If

                    End If



                    ' When acunt11 is empty the daily10 condition is dropped. The two OR
                    ' alternatives accept a daily row whose mony equals the kind, or whose bkind
                    ' equals acc_name ("kind number"). SQL AND binds tighter than OR, so each
                    ' alternative carries all of its own conditions.
                    If t5 = "" Then

                        strSQL10 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @t7 and mony = @t4 and daily8 = @t3 and daily13 = @t9 or acount1 = @t1 and debt = @t6 and credit = @t7 and bkind = @acc_name and daily8 = @t3 and daily13 = @t9"
                    Else

                        strSQL10 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @t7 and mony = @t4 and daily8 = @t3 and daily10 = @t5 and daily13 = @t9 or acount1 = @t1 and debt = @t6 and credit = @t7 and bkind = @acc_name and daily8 = @t3 and daily10 = @t5 and daily13 = @t9"

                    End If

                    ' Every parameter is bound, including @t5 when the query text does not use it.
                    data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t6", t6)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t7", t7)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t4", t4)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t3", t3)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t5", t5)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@t9", t9)
                    data_adapter10.SelectCommand.Parameters.AddWithValue("@acc_name", acc_name)

                    data_set10 = New DataSet

                    data_adapter10.Fill(data_set10)

                    ' kk10 = 0 means exactly one daily row matched, which gives matched. A value
                    ' above 0 means several rows matched, which gives duplicate. A value of -1
                    ' means none matched and falls through to the kind-specific checks.
                    kk10 = data_set10.Tables(0).Rows.Count - 1

                    If kk10 = 0 Then
                        t2 = "مطابق"
                        txtx1 = ""

                    ElseIf t1 = bas578 Or t1 = "بضاعة آخر مدة  -1005" Then
                        t2 = "مطابق"
                        txtx1 = ""

                    ElseIf kk10 > 0 Then
                        t2 = "مكرر"
                        txtx1 = t4 & " " & t3
                    Else


                        ' VB And binds tighter than Or. This branch therefore covers an opening
                        ' row with zero debt and nonzero credit, or any of the four listed sales
                        ' kinds. Such a voucher can be spread over several ledger rows, so their
                        ' credits are summed and compared with a single daily entry.
                        If t4 = "أول مدة" And CDbl(t6) = 0 And CDbl(t7) <> 0 Or t4 = "مبيع نقدي" Or t4 = "مبيع آجل" Or t4 = "مبيع بطاقة" Or t4 = "فاتورة تصنيع" Then


                            If t5 = "" Then
                                ' Fetches every ledger row with the same voucher kind, number and
                                ' date, and also the same acunt11 when that field is set.
                                strSQL11 = "select * from " + t111 + " WHERE bkind = @t4 and bnumber = @t3 and dedate = @t10 order by orderz asc"
                            Else
                                strSQL11 = "select * from " + t111 + " WHERE acunt11 = @t5 and bkind = @t4 and bnumber = @t3 and dedate = @t10  order by orderz asc"
                            End If

                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t4", t4)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t3", t3)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t10", t10)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t5", t5)

                            data_set11 = New DataSet

                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1

                            decm = 0

                            ' Sums the credit over the voucher's rows. For example, rows with
                            ' credit 100 and 50 give decm = 150. Val reads only a leading number,
                            ' so non-numeric text adds 0.
                            For i11 As Integer = 0 To kk11

                                data_row11 = data_set11.Tables(0).Rows(i11)

                                Dim amis As String
                                amis = data_row11.Item("bnumber")

                                decm = decm + Val(data_row11.Item("credit"))

                            Next


                            If t5 = "" Then

                                ' Same shape as the first lookup, but the credit is compared with
                                ' the summed total, bound as text such as "150".
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @decm and mony = @t4 and daily8 = @t3 and daily13 = @t9 or acount1 = @t1 and debt = @t6 and credit = @decm and bkind = @acc_name and daily8 = @t3 and daily13 = @t9"
                            Else
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @decm and mony = @t4 and daily8 = @t3 and daily10 = @t5 and daily13 = @t9 or acount1 = @t1 and debt = @t6 and credit = @decm and bkind = @acc_name and daily8 = @t3 and daily10 = @t5 and daily13 = @t9"
                            End If

                            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t6", t6)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@decm", CStr(decm))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t4", t4)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t3", t3)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t9", t9)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@acc_name", acc_name)

                            data_set12 = New DataSet

                            data_adapter12.Fill(data_set12)

                            kk12 = data_set12.Tables(0).Rows.Count - 1

                            ' One match gives matched and moves to the next ledger row. Several
                            ' matches give duplicate. No match gives unmatched and stops the scan,
                            ' with txtx1 naming the voucher.
                            If kk12 = 0 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf t1 = bas578 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf kk12 > 0 Then
                                t2 = "مكرر"
                                txtx1 = t4 & " " & t3
                                Continue For
                            Else
                                t2 = "غير مطابق"
                                txtx1 = t4 & " " & t3
                                Exit For
                            End If



                        ElseIf t4 = "أول مدة" And CDbl(t7) = 0 Or t4 = "شراء نقدي" Or t4 = "شراء آجل" Or t4 = "مرتجع مبيع نقدي" Or t4 = "مرتجع مبيع آجل" Then


                            ' Mirrors the sales branch for opening rows with zero credit,
                            ' purchases and sales returns. These are compared on debt instead of
                            ' credit.
                            If t5 = "" Then
                                strSQL11 = "select * from " + t111 + " WHERE bkind = @t4 and bnumber = @t3 and dedate = @t10 order by orderz asc"
                            Else
                                strSQL11 = "select * from " + t111 + " WHERE acunt11 = @t5 and bkind = @t4 and bnumber = @t3 and dedate = @t10  order by orderz asc"
                            End If

                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t4", t4)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t3", t3)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t10", t10)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@t5", t5)

                            data_set11 = New DataSet

                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            decm = 0

                            For i11 As Integer = 0 To kk11

                                data_row11 = data_set11.Tables(0).Rows(i11)

                                Dim amis As String
                                amis = data_row11.Item("bnumber")

                                ' Here the debt column is summed, because these vouchers put their
                                ' amount on the debit side.
                                decm = decm + Val(data_row11.Item("debt"))

                            Next

                            If t5 = "" Then

                                ' Debt is compared with the summed total, and credit with the
                                ' current row's own value.
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @decm and credit = @t7 and mony = @t4 and daily8 = @t3 and daily13 = @t9 or acount1 = @t1 and debt = @decm and credit = @t7 and bkind = @acc_name and daily8 = @t3 and daily13 = @t9"
                            Else
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @decm and credit = @t7 and mony = @t4 and daily8 = @t3 and daily10 = @t5 and daily13 = @t9 or acount1 = @t1 and debt = @decm and credit = @t7 and bkind = @acc_name and daily8 = @t3 and daily10 = @t5 and daily13 = @t9"
                            End If
                            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@decm", CStr(decm))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t6", t6)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t7", t7)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t4", t4)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t3", t3)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t9", t9)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@acc_name", acc_name)

                            data_set12 = New DataSet

                            data_adapter12.Fill(data_set12)

                            kk12 = data_set12.Tables(0).Rows.Count - 1

                            ' Same outcome rules as in the sales branch: one match, several
                            ' matches, or none, which stops the scan.
                            If kk12 = 0 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf t1 = bas578 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf kk12 > 0 Then
                                t2 = "مكرر"
                                txtx1 = t4 & " " & t3
                                Continue For
                            Else
                                t2 = "غير مطابق"
                                txtx1 = t4 & " " & t3
                                Exit For
                            End If

                        ElseIf t4 = "يومية" Then

                            ' Journal rows are not summed. decm is the row's own credit read as a
                            ' number, so "150.00" is bound as "150".
                            decm = Val(t7)


                            If t5 = "" Then

                                ' This lookup ignores daily13. With an empty acunt11, the second
                                ' alternative checks only account, amounts and bkind, not daily8.
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @decm and mony = @t4 and daily8 = @t3 or acount1 = @t1 and debt = @t6 and credit = @decm and bkind = @acc_name "
                            Else
                                strSQL12 = "select * from daily WHERE acount1 = @t1 and debt = @t6 and credit = @decm and mony = @t4 and daily8 = @t3 and daily10 = @t5 or acount1 = @t1 and debt = @t6 and credit = @decm and bkind = @acc_name and daily8 = @t3 and daily10 = @t5 "
                            End If
                            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t6", t6)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@decm", CStr(decm))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t4", t4)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t3", t3)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t5", t5)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@acc_name", acc_name)

                            data_set12 = New DataSet

                            data_adapter12.Fill(data_set12)

                            kk12 = data_set12.Tables(0).Rows.Count - 1

                            ' Same outcome rules as the other branches; no match ends the scan as
                            ' unmatched.
                            If kk12 = 0 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf t1 = bas578 Then
                                t2 = "مطابق"
                                txtx1 = ""
                                Continue For

                            ElseIf kk12 > 0 Then
                                t2 = "مكرر"
                                txtx1 = t4 & " " & t3
                                Continue For
                            Else
                                t2 = "غير مطابق"
                                txtx1 = t4 & " " & t3
                                Exit For
                            End If


                        Else
                            ' A voucher of any kind not listed above is unmatched immediately and
                            ' ends the scan.
                            t2 = "غير مطابق"
                            txtx1 = t4 & " " & t3
                            Exit For
                        End If

                    End If

99996:
                Next
            Else

                ' No ledger rows in the date range counts as matched.
                t2 = "مطابق"
                txtx1 = ""

            End If

            chhhhk = t2

        Catch ex As Exception
            ' After the message the function returns the last value assigned to chhhhk, if any.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4857")
        End Try


        Return chhhhk

    End Function


    ''' <summary>
    ''' Writes 1, 2, 3… into the row header cells, skipping the new-row placeholder so it stays
    ''' unnumbered. The header width is set to 62 to hold the numbers.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)

        Try
            dgv.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = i.ToString
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try

    End Sub

    ''' <summary>
    ''' Colours rows alternately: even indexes Lavender, odd indexes Ivory; rr remembers which
    ''' colour came last. The new-row placeholder is coloured too, since every index up to
    ''' Rows.Count is visited.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim rr As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    rr = 1
                ElseIf rr = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    rr = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    rr = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts twelve values by position with no column list, so the target table must have exactly
    ''' twelve columns in this order. table_name is spliced into the SQL text.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        'insert in USERS
        oCmd = New SqlCommand
        ' The shared oCmd only carries the connection; oCmd1 runs the statement on it.
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        Dim StrSql As String = "insert into " + table_name + " values " _
              + "( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12)"
        Dim oCmd1 As New SqlCommand(StrSql, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        ' Parameter names @p1..@p12 come from index + 1, and Nothing values are stored as empty
        ' strings.
        For p As Integer = 0 To vals.Length - 1
            oCmd1.Parameters.AddWithValue("@p" & (p + 1), If(vals(p), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4056")
        Finally
            ' Finally closes the connection whether the insert succeeded or failed.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the named table. A failure, including a failure to open the connection,
    ''' is shown in a message box.
    ''' </summary>
    Sub delet_tt100(ByVal table_name As String)

        If table_name = "ايرادنقل0407" Then
            table_name = table_name


        End If

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)

        Dim StrSql As String = "delete from " + table_name

        Dim oCmd1 As New SqlCommand(StrSql, oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4008")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes rows where the column named by t1 equals t2. The column name is spliced in, while
    ''' the value is bound as a parameter. The connection opens before Try, so an open failure goes
    ''' to the caller with no message box.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        oCmd.Connection.Open()

        Dim StrSql As String = "delete from " + table_name + " where " & t1 & " = " + "@t2"

        Dim oCmd1 As New SqlCommand(StrSql, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))

        Try

            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4014")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes all rows like delet_tt100, except that the connection opens outside Try, so an open
    ''' failure reaches the caller.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(Module1.CSUD)
        oCmd.Connection.Open()

        Dim StrSql As String = "delete from " + table_name

        Dim oCmd1 As New SqlCommand(StrSql, oCmd.Connection)

        Try

            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
