' Carries a changed item's company code, name, numbers and units into rows that already hold the
' old values. Each pass follows the same steps: fill a DataSet with rows whose column equals an
' old value, then hand each row's serial to an update_record helper that writes the new value to
' that single row. The query text, adapter, DataSet, row, serial and counter variables are reused
' by every pass and method, so each pass overwrites the previous pass's results and calls must not
' overlap. Any exception ends the method with a message box that carries a code, and updates
' already issued through the helpers are not undone.
Imports System.Data.SqlClient
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates the table named by acount, with t1 choosing the scope. When t1 is 1, only a
    ''' company-code change is carried over. When t1 is 2, the company-code pass runs first and then
    ''' unit passes chosen by how many old numbers are filled and which old units match. Any other
    ''' t1 does nothing. Unlike the other methods here, it never touches ProgressBar1.
    ''' </summary>
    Sub update_acount6(acount As String, old_name As String, old_num1 As String, old_num2 As String, old_num3 As String, old_unt1 As String, old_unt2 As String, old_unt3 As String, new_name As String, new_num1 As String, new_num2 As String, new_num3 As String, new_unt1 As String, new_unt2 As String, new_unt3 As String, old_mcom1 As String, new_mcom1 As String, t1 As Integer)
        Try
            ' In this branch the unit and number arguments are ignored; only a change between
            ' old_mcom1 and new_mcom1 triggers work.
            If t1 = 1 Then
                If old_mcom1 <> new_mcom1 Then

                    ' A table name cannot be an SQL parameter, so acount is spliced into the text
                    ' while the value goes through @mcom. A Nothing old code is sent as an empty
                    ' string, and VB string comparison already treats Nothing as equal to "" in
                    ' the check above.
                    strSQL4 = "select * from " & acount & " where taa01 = @mcom"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@mcom", If(old_mcom1, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    ' kk4 is the last row index. With 3 matching rows it is 2, so rr runs 0, 1 and
                    ' 2. With no rows it is -1, and the loop body never runs.
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For rr = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(rr)
                        ser = data_row4("serial")
                        ' Each matched row gets taa01, taa02 and taa03 rewritten in one call,
                        ' keyed by serial. The new name and first number are written even if only
                        ' the code changed.
                        update_record3cw(acount, "taa01", new_mcom1, "taa02", new_name, "taa03", new_num1, "serial", ser)
                    Next

                End If
            ElseIf t1 = 2 Then

                ' This is the same company-code pass as the t1 = 1 branch, and it runs before any
                ' unit pass.
                If old_mcom1 <> new_mcom1 Then

                    strSQL4 = "select * from " & acount & " where taa01 = @mcom"
                    data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@mcom", If(old_mcom1, ""))
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)
                    kk4 = data_set4.Tables(0).Rows.Count - 1
                    For rr = 0 To kk4
                        data_row4 = data_set4.Tables(0).Rows(rr)
                        ser = data_row4("serial")
                        update_record3cw(acount, "taa01", new_mcom1, "taa02", new_name, "taa03", new_num1, "serial", ser)
                    Next

                End If

                ' The branches below handle three fill patterns of the old numbers: only the
                ' first, the first two, or all three. Any other pattern, such as an empty first
                ' number, skips every unit pass.
                If old_num1 <> "" And old_num2 = "" And old_num3 = "" Then
                    ' All three old units are equal, so a single pass selects rows by number alone
                    ' and sets taa07 to new_unt1. taa04 is left as it is in this one-number case.
                    If old_unt1 = old_unt2 And old_unt1 = old_unt3 Then
                        strSQL4 = "select * from " & acount & " where taa04 = @num"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt1, "serial", ser)
                        Next
                    ElseIf old_unt1 <> old_unt2 And old_unt1 = old_unt3 Then
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt1, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt1, "serial", ser)
                        Next
                        ' Each pass queries afresh, so it sees taa07 values already written by the
                        ' previous pass. If new_unt1 equals old_unt2, the rows just changed are
                        ' picked up again here and set to new_unt2.
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt2, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt2, "serial", ser)
                        Next

                    ElseIf old_unt1 <> old_unt2 And old_unt1 <> old_unt3 Then
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt1, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt1, "serial", ser)
                        Next
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt2, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt2, "serial", ser)
                        Next
                        ' This third pass matches on old_unt3 and writes new_unt3. It is still
                        ' limited to rows whose taa04 is old_num1.
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt3, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record1cw(acount, "taa07", new_unt3, "serial", ser)
                        Next
                    End If

                ElseIf old_num1 <> "" And old_num2 <> "" And old_num3 = "" Then
                    ' With two numbers filled, only the all-different unit branch does any work.
                    ' The first two branches are empty and leave every row unchanged.
                    If old_unt1 = old_unt2 And old_unt1 = old_unt3 Then
                    ElseIf old_unt1 <> old_unt2 And old_unt1 = old_unt3 Then
                    ElseIf old_unt1 <> old_unt2 And old_unt1 <> old_unt3 Then
                        ' In these passes each old number is paired with its own old unit.
                        ' update_record2cw rewrites both taa04 and taa07 for the pair.
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt1, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num1, "taa07", new_unt1, "serial", ser)
                        Next
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num2, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt2, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num2, "taa07", new_unt2, "serial", ser)
                        Next
                        ' old_num3 is empty in this branch, so this pass matches rows whose taa04
                        ' is empty and whose taa07 is old_unt3. It gives them new_num3 and
                        ' new_unt3.
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num3, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt3, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num3, "taa07", new_unt3, "serial", ser)
                        Next
                    End If

                ElseIf old_num1 <> "" And old_num2 <> "" And old_num3 <> "" Then
                    ' The three-number case mirrors the two-number case. Only the branch where all
                    ' units differ runs passes.
                    If old_unt1 = old_unt2 And old_unt1 = old_unt3 Then

                    ElseIf old_unt1 <> old_unt2 And old_unt1 = old_unt3 Then
                    ElseIf old_unt1 <> old_unt2 And old_unt1 <> old_unt3 Then
                        ' There are three paired passes, number 1 with unit 1 through number 3
                        ' with unit 3, run in that order. Each pass re-queries, so it sees values
                        ' written by the earlier passes.
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num1, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt1, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num1, "taa07", new_unt1, "serial", ser)
                        Next
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num2, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt2, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num2, "taa07", new_unt2, "serial", ser)
                        Next
                        strSQL4 = "select * from " & acount & " where taa04 = @num and taa07 = @unt"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@num", If(old_num3, ""))
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@unt", If(old_unt3, ""))
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For rr = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(rr)
                            ser = data_row4("serial")
                            update_record2cw(acount, "taa04", new_num3, "taa07", new_unt3, "serial", ser)
                        Next
                    End If

                End If
            End If
        Catch ex As Exception
            ' The message box is the only report of failure. Rows handled before the exception
            ' keep their new values, and later passes are skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2574")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up rows in bill5 and writes the changes through update_record6 into the table named by
    ''' t1, keyed by each row's serial. There are four passes: one for the name in material, then
    ''' one for each of the three numbers in bill8. None of them checks whether the value actually
    ''' changed.
    ''' </summary>
    Sub update_bill5(t1 As String, old_name As String, old_num1 As String, old_num2 As String, old_num3 As String, new_name As String, new_num1 As String, new_num2 As String, new_num3 As String)
        Try
            ' This pass runs even when old_name equals new_name, and then it just rewrites each
            ' row with the same name.
            strSQL4 = "select * from bill5 where material = @val "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_name, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")
                update_record6(t1, "material", new_name, "serial", ser)
                ' Sppr receives the current and last index, and ppr is read right after. Because
                ' rr and kk4 restart with each query, the bar follows progress within the current
                ' pass.
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next
            ' The bill8 passes run in order, and each one re-queries. If new_num1 equals old_num2,
            ' rows renamed here are matched again by the next pass and end up with new_num2.
            strSQL4 = "select * from bill5 where bill8 = @val "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_num1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")
                update_record6(t1, "bill8", new_num1, "serial", ser)
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next
            strSQL4 = "select * from bill5 where bill8 = @val "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_num2, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")
                update_record6(t1, "bill8", new_num2, "serial", ser)
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next
            ' An empty old number still runs its pass. It matches rows whose bill8 is empty and
            ' gives them the corresponding new number.
            strSQL4 = "select * from bill5 where bill8 = @val "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_num3, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")
                update_record6(t1, "bill8", new_num3, "serial", ser)
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1318")
        End Try
    End Sub
    ''' <summary>
    ''' Carries company code, first number and name changes into drarador006. Each pass runs only when
    ''' its value changed, so an unchanged item issues no queries.
    ''' </summary>
    Sub update_bill6(t1 As String, old_name As String, old_num1 As String, old_num2 As String, old_num3 As String, new_name As String, new_num1 As String, new_num2 As String, new_num3 As String, old_mcom1 As String, new_mcom1 As String)
        Try
            If old_mcom1 <> new_mcom1 Then

                ' Rows are read from drarador006, but the writes go through update_record6 to the
                ' table named by t1, keyed by serial.
                strSQL4 = "select * from drarador006 where taa16 = @val "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_mcom1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4("serial")
                    update_record6(t1, "taa16", new_mcom1, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                Next

            End If

            ' This is the same condition as above, applied to a second column. taa16 and taa28 are
            ' searched independently, so a row holding the old code in both columns is updated by
            ' both passes.
            If old_mcom1 <> new_mcom1 Then

                strSQL4 = "select * from drarador006 where taa28 = @val "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_mcom1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4("serial")
                    update_record6(t1, "taa28", new_mcom1, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                Next

            End If

            ' Of the three numbers, only the first is carried into taa50.
            If old_num1 <> new_num1 Then

                strSQL4 = "select * from drarador006 where taa50 = @val "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_num1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4("serial")
                    update_record6(t1, "taa50", new_num1, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                Next

            End If


            ' The name pass is last. Like every pass in this method, it issues no query when the
            ' value is unchanged.
            If old_name <> new_name Then

                strSQL4 = "select * from drarador006 where taa51 = @val "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@val", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4("serial")
                    update_record6(t1, "taa51", new_name, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                Next

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4513")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every table listed in treetable whose aend is '3', in acom order. In each table it
    ''' replaces declaration values equal to old with neu, one row at a time by serial.
    ''' </summary>
    Sub update_acount2(old As String, neu As String)
        Try
            ' aend is compared to the string literal '3'. The ordering by acom fixes which tables
            ' are updated first if an error stops the run partway.
            query2 = "select * from treetable where aend ='3' order by acom "
            data_adapter2 = New SqlDataAdapter(query2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row = data_set2.Tables(0).Rows(i)
                ' The table name is derived by passing acom through Modify_table three times in a
                ' row, each call taking the previous result.
                acount1 = Modify_table(data_row("acom"))
                acount1 = Modify_table(acount1)
                acount1 = Modify_table(acount1)
                ' The derived name is spliced into the query as a table name, while the old value
                ' is passed as @old. A Nothing old value becomes an empty string.
                strSQL4 = "select * from " & acount1 & " where declaration=@old"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4("serial")
                    ' update_record12 gets the table, the new value and the serial, but no column
                    ' name.
                    update_record12(acount1, neu, ser)
                    ' The progress bar is fed from the row loop only, so it tracks rows within the
                    ' current table and starts over for each table.
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1670")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces strmov5 values equal to old with neu in strmov. The same update also writes the
    ''' three extra values t1, t2 and t3 to each matched row.
    ''' </summary>
    Sub update_acount3(old As String, neu As String, t1 As String, t2 As String, t3 As String)
        Try
            strSQL4 = "select * from strmov where strmov5 = @old "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")
                ' The extra values map in reverse order: t3 goes to strmov12, t2 to strmov13 and
                ' t1 to strmov14. Rows are found by strmov5 and written by serial.
                update_record18("strmov", "strmov5", neu, "strmov12", t3, "strmov13", t2, "strmov14", t1, "serial", ser)
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2260")
        End Try
    End Sub
End Class
