' Rewrites stored values across the rows of a database table when a material, unit, or account
' number or name changes, one row at a time. Each method follows the same path: it builds a SELECT
' on the given table, fills a fresh DataSet through a SqlDataAdapter over CSUD, walks the rows by
' index, reads each row's serial, and passes that serial with the new values to an update_record
' routine. The query text, adapter, data set, current row, loop index, serial and row count live
' in variables shared by all the methods, so a call made while another is mid-loop would overwrite
' its state. Progress is shown by calling Sppr with the current and last index and copying ppr
' into ProgressBar1. Any exception is shown in a message box instead of reaching the caller.
Imports System.Data.SqlClient

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the material old with neu in every row of the table derived from acount, writing
    ''' each match separately through update_record3 keyed by the row's serial.
    ''' </summary>
    Public Sub update_acount1(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            ' The table name is produced by three successive passes of Modify_table, each taking
            ' the previous result, and the final result is stored in acount1 for the query and the
            ' updates.
            acount1 = Modify_table(acount)

            acount1 = Modify_table(acount1)

            acount1 = Modify_table(acount1)

            ' Every row is fetched, and the match against old is made in the loop, where the
            ' stored material can be trimmed first.
            strSQL4 = "select * from " & acount1
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the last row index, so an empty table gives -1 and the loop below does not
            ' run; for 5 rows it runs with rr from 0 to 4.
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4.Item("serial")
                ' Only the stored value is trimmed, so a material of "abc  " matches old = "abc",
                ' but old = " abc" matches nothing.
                If old = data_row4.Item("material").ToString.Trim Then
                    update_record3(acount1, neu, ser)
                End If
                ' Sppr receives the current and last index; its result is read back through ppr.
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            ' An exception stops the loop at the failing row; rows handled earlier are not
            ' revisited.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A1318")
        End Try
    End Sub

    ''' <summary>
    ''' For each row whose material equals old, picks a replacement value according to which of the
    ''' three old units the row's unit matches, then writes neu and that value with update_record13.
    ''' </summary>
    Public Sub update_acount4(ByVal acount As String, ByVal old As String, ByVal neu As String, ByVal m11 As String, ByVal n11 As String, ByVal old_u1 As String, ByVal old_u2 As String, ByVal old_u3 As String)
        Dim trem, trem1 As String
        Try
            acount1 = Modify_table(acount)

            acount1 = Modify_table(acount1)

            acount1 = Modify_table(acount1)

            ' Unlike update_acount1, matching is done by SQL equality on material, with no
            ' trimming of the stored value.
            strSQL4 = "select * from " & acount1 & " where material = @old"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' A Nothing argument is bound as the empty string, so the query then selects rows
            ' whose material is empty.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4.Item("serial")
                ' A DBNull unit cannot convert to String, so it raises an exception that ends the
                ' whole loop in the Catch below.
                Dim ss As String = data_row4.Item("unite")
                ' The lookup depends only on neu, so every pass returns the same treetable1 rows;
                ' it is repeated for each row of the outer table.
                query6 = "select * from treetable1 where mcom = @neu"
                data_adapter6 = New SqlDataAdapter(query6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@neu", If(neu, ""))
                data_set6 = New DataSet
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count() - 1
                If kk6 >= 0 Then
                    ' When several treetable1 rows share the mcom value, the last one returned
                    ' supplies trem10 and trem11.
                    data_row6 = data_set6.Tables(0).Rows(kk6)
                    Dim mnum As String = data_row6.Item("mnumber")
                    Dim mun1 As String = data_row6.Item("unite1")
                    trem = data_row6.Item("trem10")
                    Dim mun2 As String = data_row6.Item("unite2")
                    trem1 = data_row6.Item("trem11")
                    Dim mun3 As String = data_row6.Item("unite3")
                End If

                ' The tests run in order and the first match wins: a unit equal to old_u1 writes
                ' n11, old_u2 writes trem10, old_u3 writes trem11, and a row matching none of them
                ' is left unchanged.
                If ss = old_u1 Then
                    update_record13(acount1, ser, neu, n11, m11)
                ElseIf ss = old_u2 Then
                    update_record13(acount1, ser, neu, trem, m11)
                ElseIf ss = old_u3 Then
                    update_record13(acount1, ser, neu, trem1, m11)
                End If
                ' Progress advances for every fetched row, whether or not it was rewritten.
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2574")
        End Try
    End Sub

    ''' <summary>
    ''' Like update_acount4, but acount is used as the table name directly, rows are matched on
    ''' taa02, and the unit in taa14 is compared with the units read from treetable1 rather than
    ''' with units passed in.
    ''' </summary>
    Public Sub update_acount7(ByVal acount As String, ByVal old As String, ByVal neu As String, ByVal m11 As String, ByVal n11 As String, ByVal me11 As String)
        Dim mnum, mun1, trem, mun2, trem1, mun3 As String
        Try
            strSQL4 = "select * from " & acount & " where taa02 = @old"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count() - 1
            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4.Item("serial")
                ' As with unite above, a DBNull taa14 raises an exception caught below.
                Dim ss As String = data_row4.Item("taa14")
                query6 = "select * from treetable1 where mcom = @neu"
                data_adapter6 = New SqlDataAdapter(query6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@neu", If(neu, ""))
                data_set6 = New DataSet
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count() - 1
                ' When treetable1 has no row for neu, the mun variables are not set by this pass
                ' and the branches below compare ss against whatever they already hold.
                If kk6 >= 0 Then
                    data_row6 = data_set6.Tables(0).Rows(kk6)
                    mnum = data_row6.Item("mnumber")
                    mun1 = data_row6.Item("unite1")
                    trem = data_row6.Item("trem10")
                    mun2 = data_row6.Item("unite2")
                    trem1 = data_row6.Item("trem11")
                    mun3 = data_row6.Item("unite3")
                End If

                ' A unit equal to unite1 writes mnumber into taa03, unite2 writes trem10, unite3
                ' writes trem11; the first match wins, and other units leave the row unchanged.
                If ss = mun1 Then
                    ' Column names and their new values are passed alternately, with the serial
                    ' column and its value last to identify the row.
                    update_record18(acount, "taa02", neu, "taa03", mnum, "taa04", m11, "taa05", me11, "serial", ser)
                ElseIf ss = mun2 Then
                    update_record18(acount, "taa02", neu, "taa03", trem, "taa04", m11, "taa05", me11, "serial", ser)
                ElseIf ss = mun3 Then
                    update_record18(acount, "taa02", neu, "taa03", trem1, "taa04", m11, "taa05", me11, "serial", ser)
                End If
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5106")
        End Try

    End Sub

    ''' <summary>
    ''' Propagates a changed account number into columns bill940 and bill941, and a changed name
    ''' into bill910 and bill926, for rows still holding the old value.
    ''' </summary>
    Public Sub update_acount27(ByVal acount As String, ByVal T1 As String, ByVal old_num As String, ByVal new_num As String, ByVal old_name As String, ByVal new_name As String)
        Try
            ' The branch depends on what changed: for example old_num "10", new_num "12" with the
            ' same name runs only the number passes; when neither changed, no branch matches and
            ' nothing is written.
            If old_num <> new_num And old_name = new_name Then
                strSQL4 = "select * from " & acount & " where bill940 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill940", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    ' DoEvents processes pending window messages between rows so the progress bar
                    ' repaints and the form stays responsive during a long pass.
                    Application.DoEvents()
                Next

                ' The same old number is searched again in a second column; each column gets its
                ' own query, so a row holding old_num in both is updated in each pass.
                strSQL4 = "select * from " & acount & " where bill941 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill941", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            ElseIf old_num = new_num And old_name <> new_name Then
                ' This bill910 pass advances no progress; the bar moves during the following
                ' bill926 pass.
                strSQL4 = "select * from " & acount & " where bill910 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill910", new_name, "serial", ser)
                    Application.DoEvents()
                Next

                strSQL4 = "select * from " & acount & " where bill926 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill926", new_name, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            ElseIf old_num <> new_num And old_name <> new_name Then
                strSQL4 = "select * from " & acount & " where bill940 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill940", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

                strSQL4 = "select * from " & acount & " where bill941 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill941", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

                strSQL4 = "select * from " & acount & " where bill910 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill910", new_name, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

                strSQL4 = "select * from " & acount & " where bill926 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "bill926", new_name, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            ' This message shares its caption with update_acount7.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5106")
        End Try
    End Sub

    ''' <summary>
    ''' The same propagation as update_acount27 for the taa01 number column and the taa02 name
    ''' column, with a single pass for each.
    ''' </summary>
    Public Sub update_acount28(ByVal acount As String, ByVal old_num As String, ByVal new_num As String, ByVal old_name As String, ByVal new_name As String)
        Try
            ' A Nothing number or name compares equal to the empty string here, while the query
            ' parameters below also bind Nothing as the empty string.
            If old_num <> new_num And old_name = new_name Then
                strSQL4 = "select * from " & acount & " where taa01 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "taa01", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

            ElseIf old_num = new_num And old_name <> new_name Then

                ' As in the name-only branch above, this pass advances no progress.
                strSQL4 = "select * from " & acount & " where taa02 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "taa02", new_name, "serial", ser)
                    Application.DoEvents()
                Next
            ElseIf old_num <> new_num And old_name <> new_name Then
                ' The number pass runs before the name pass; taa01 and taa02 are filtered
                ' independently, so a row holding both old values is updated by both passes.
                strSQL4 = "select * from " & acount & " where taa01 = @old_num"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_num", If(old_num, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "taa01", new_num, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next

                strSQL4 = "select * from " & acount & " where taa02 = @old_name"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@old_name", If(old_name, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count() - 1
                For rr = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(rr)
                    ser = data_row4.Item("serial")
                    update_record6(acount, "taa02", new_name, "serial", ser)
                    Sppr(rr, kk4)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5599")
        End Try
    End Sub

End Class
