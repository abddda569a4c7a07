' Checks journal postings against bills and removes orphaned daily rows, using the connection
' string CSUD. N_RAK splits a string into a leading text part and a trailing digit run, stored in
' rka_na and rka_ra. checkk classifies a journal entry by how many matching rows exist. ch001
' scans sales rows in the daily table and deletes, through delet_record2, each row whose bill
' number has no row in bill2. Adapters, datasets and counters are form-level fields that each call
' overwrites, so these methods should not overlap.
Imports System.Data.SqlClient
Partial Public Class Form116
    Inherits System.Windows.Forms.Form

    Dim oCmd As SqlCommand
    ''' <summary>
    ''' Date range for ch001, passed as string query parameters, so it must be set before ch001
    ''' runs.
    ''' </summary>
    Dim strtdate, enddate As String
    Dim data_adapter33, data_adapter5, data_adapter6 As SqlDataAdapter
    Dim data_set33, data_set5, data_set6 As DataSet
    Dim data_row33, data_row5 As DataRow
    Dim query33 As String
    ''' <summary>
    ''' Each holds a row count minus one, so -1 means no rows and 0 means exactly one.
    ''' </summary>
    Dim kk33, kk5, kk6 As Integer
    Dim strSQL5, strSQL6 As String
    ''' <summary>
    ''' Outputs of N_RAK: rka_ra is the trailing digits and rka_na is the text before them.
    ''' </summary>
    Dim rka_ra, rka_na As String

    Public Sub N_RAK(ByVal N_R As String)
        Try
            ' Reset first, so an exception leaves both outputs empty rather than keeping the
            ' previous call's values.
            rka_ra = ""
            rka_na = ""

            Dim vv As String
            Dim vv1 As String
            Dim vv2 As String = ""
            Dim vv3 As String = ""

            vv = N_R
            'فصل رقم الحساب
            For nn = 1 To vv.Length
                ' Walks backwards one character at a time, so the digit run grows from the end of
                ' the string.
                vv1 = vv.Substring(vv.Length - nn, 1)
                vv1 = vv1.Trim

                'التأكد من وجود رقم
                If vv1 = "0" Or _
                    vv1 = "1" Or _
                    vv1 = "2" Or _
                    vv1 = "3" Or _
                    vv1 = "4" Or _
                    vv1 = "5" Or _
                    vv1 = "6" Or _
                    vv1 = "7" Or _
                    vv1 = "8" Or _
                    vv1 = "9" Then

                    ' Takes the last nn characters each time a digit is found, so vv2 always holds
                    ' the whole trailing digit run found so far.
                    vv2 = vv.Substring(vv.Length - nn, nn)
                Else
                    ' The length includes the non-digit itself. For "ABC123" the loop stops at nn
                    ' = 4 on "C", giving Substring(0, 3) = "ABC" and vv2 = "123". An all-digit
                    ' string leaves vv3 empty, and a string not ending in a digit leaves vv2
                    ' empty.
                    vv3 = vv.Substring(0, vv.Length - nn + 1)

                    Exit For
                End If
            Next
            rka_ra = vv2.Trim
            rka_na = vv3.Trim

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2725")
        End Try
    End Sub
    '---------------------------------------

    Public Function checkk(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal _
           t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String,
            ByVal t8 As String, ByVal t9 As String, ByRef t10 As String, ByRef t11 As String)


        Dim res As String = ""

        Try

            Dim table_name_jor As String
            table_name_jor = Modify_table(t3)
            table_name_jor = Modify_table(table_name_jor)
            table_name_jor = Modify_table(table_name_jor)

            ' Empty kind and number fall back to t8 and t9 before both queries use them.
            If t5.Trim = "" Then
                t5 = t8
            End If
            If t6.Trim = "" Then
                t6 = t9
            End If

            ' The acunt11 condition is added only when t10 is non-empty, so an empty t10 matches
            ' any acunt11.
            If t10 = "" Then
                query33 = "select * from " & table_name_jor & " where debt = @t1 and credit = @t2 and bkind = @t5 and bnumber = @t6 and acunt15 = @t11"
            Else
                query33 = "select * from " & table_name_jor & " where debt = @t1 and credit = @t2 and bkind = @t5 and bnumber = @t6 and acunt11 = @t10 and acunt15 = @t11"
            End If

            data_adapter33 = New SqlDataAdapter(query33, CSUD)
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t10", If(t10, ""))
            data_adapter33.SelectCommand.Parameters.AddWithValue("@t11", If(t11, ""))
            data_set33 = New DataSet

            data_adapter33.Fill(data_set33)
            kk33 = data_set33.Tables(0).Rows.Count - 1

            ' No exact debit/credit match. For the listed bill kinds, the entry may be split
            ' across several rows, so totals are compared instead.
            If kk33 < 0 Then

                If t5 = "أول مدة" Or t5 = "مبيع نقدي" Or t5 = "مبيع آجل" Or t5 = "مبيع بطاقة" Or _
                    t5 = "شراء نقدي" Or t5 = "شراء آجل" Or t5 = "مرتجع شراء نقدي" Or _
                    t5 = "مرتجع شراء آجل" Or t5 = "مرتجع مبيع نقدي" Or _
                    t5 = "مرتجع مبيع آجل" Or t5 = "فاتورة تصنيع" Or _
                    t5 = "استيراد آجل" Or t5 = "استيراد نقدي" Then

                    If t10 = "" Then
                        query33 = "select * from " & table_name_jor & " where bkind = @t5 and bnumber = @t6 and acunt15 = @t11"
                    Else
                        query33 = "select * from " & table_name_jor & " where bkind = @t5 and bnumber = @t6 and acunt11 = @t10 and acunt15 = @t11"
                    End If

                    data_adapter33 = New SqlDataAdapter(query33, CSUD)
                    data_adapter33.SelectCommand.Parameters.AddWithValue("@t5", If(t5, ""))
                    data_adapter33.SelectCommand.Parameters.AddWithValue("@t6", If(t6, ""))
                    data_adapter33.SelectCommand.Parameters.AddWithValue("@t10", If(t10, ""))
                    data_adapter33.SelectCommand.Parameters.AddWithValue("@t11", If(t11, ""))
                    data_set33 = New DataSet

                    data_adapter33.Fill(data_set33)
                    kk33 = data_set33.Tables(0).Rows.Count - 1
                    Dim tot_d4, tot_c4 As Decimal
                    tot_d4 = 0
                    tot_c4 = 0
                    For tp = 0 To kk33
                        data_row33 = data_set33.Tables(0).Rows(tp)
                        ' Val reads each amount as a number. For example, rows with debt 60 and 40
                        ' give tot_d4 = 100, which matches t1 = "100".
                        tot_d4 += Val(data_row33("debt"))
                        tot_c4 += Val(data_row33("credit"))
                    Next

                    If tot_d4 = 0 And tot_c4 = 0 Then
                        res = "غير مرحل"
                    ElseIf tot_d4 = t1 And tot_c4 = t2 Then
                        res = "مطابق"
                    Else
                        res = "غير مطابق"
                    End If


                Else
                    res = "غير مرحل"
                End If
            ElseIf kk33 = 0 Then
                res = "مطابق"
            ElseIf kk33 > 0 Then
                res = "مكرر"
            Else
                res = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4851")
        End Try
        ' After an exception, res keeps whatever value it had reached, usually the empty string.
        checkk = res
    End Function

    '*********************************

    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                             ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sSQL As String
        Dim sCmd As SqlCommand
        ' Table and column names are joined into the SQL text and must be valid identifiers. Only
        ' the two compared values are parameters.
        sSQL = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2"

        sCmd = New SqlCommand(sSQL, oCmd.Connection)
        sCmd.Parameters.AddWithValue("@v1", If(t2, ""))
        sCmd.Parameters.AddWithValue("@v2", If(t4, ""))

        Try
            Me.oCmd.Connection.Open()
            sCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4852")

        Finally
            ' Closing in Finally releases the new connection even when the delete fails.
            Me.oCmd.Connection.Close()
        End Try

    End Sub
    '*********************************

    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim sSQL As String
        Dim sCmd As SqlCommand
        ' Deletes every row whose t1 column equals t2, so a non-unique column removes several
        ' rows.
        sSQL = "delete from " & table_name & " where " & t1 & " = @v1 "

        sCmd = New SqlCommand(sSQL, oCmd.Connection)
        sCmd.Parameters.AddWithValue("@v1", If(t2, ""))

        Try
            Me.oCmd.Connection.Open()
            sCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4871")

        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    '*******************************

    Public Sub ch001(ByVal t1 As String, ByVal t2 As String)

        Try

            ' AND binds tighter than OR, so this selects cash sales in range or credit sales in
            ' range, ordered by date and then daily8.
            strSQL5 = "select * from daily WHERE mony = 'مبيع نقدي' and dedate >= @strtdate and dedate <= @enddate or " & _
                " mony = 'مبيع آجل' and dedate >= @strtdate and dedate <= @enddate order by dedate , daily8 "

            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter5.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set5 = New DataSet

            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 >= 0 Then

                Dim dd As String

                For jj5 = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(jj5)
                    ' daily8 holds the bill number, which is passed through Modify_num before the
                    ' bill2 lookup.
                    dd = data_row5("daily8")

                    strSQL6 = "select * from bill2 WHERE bnumber = @bnumber "
                    data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                    data_adapter6.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(dd), ""))
                    data_set6 = New DataSet

                    data_adapter6.Fill(data_set6)
                    kk6 = data_set6.Tables(0).Rows.Count - 1

                    If kk6 < 0 Then
                        ' Deleting is safe inside the loop because data_set5 is an in-memory copy.
                        ' Removing a daily row does not shift the indices being walked.
                        delet_record2("daily", "serial", data_row5("serial"))

                    End If
                    ' Sppr receives the current and last index, and the result ppr is shown in
                    ' ProgressBar1.
                    Sppr(jj5, kk5)
                    ProgressBar1.Value = ppr
                    ' Lets the form repaint during what can be a long loop of database calls.
                    Application.DoEvents()
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5713")

        End Try

    End Sub

End Class
