' Renames a stored value across database tables. Each update_acount routine reads every row whose
' given column holds the old value, takes that row's serial, and rewrites the value one row at a
' time, mostly through update_record6. The table name either comes straight from the caller or is
' the result of several Modify_table passes. Values are bound as SQL parameters, while table and
' column names are spliced into the SQL text. Matching rows are read in full into a DataSet over
' CSUD before any update runs, and update_record6 and update_record10 open and close the shared
' oCmd connection around each statement. No Catch block rethrows; each reports a failure with a
' message box whose caption code names the routine that failed.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' update_bill5 moves this bar after each bill5 row it processes.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' update_acount10 writes the trimmed text of this box into column bon10 of every row it
    ''' renames.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' update_acount10 writes the trimmed text of this box into column bon8 of every row it
    ''' renames.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' update_bill5 reuses this field, data_row4, strSQL4 and kk4 for each of its three passes, so
    ''' they still hold the last pass's adapter, row, query and last index after it returns.
    ''' </summary>
    Dim data_adapter4 As System.Data.SqlClient.SqlDataAdapter
    Dim data_row4 As System.Data.DataRow
    Dim strSQL4 As String
    ''' <summary>
    ''' Holds the index of the last matching row, which is -1 when a pass finds nothing.
    ''' </summary>
    Dim kk4 As Integer
    ''' <summary>
    ''' update_bill5 has parameters with the same names as this field and namedd, and they hide both
    ''' fields inside that method, so calling it leaves these fields unchanged.
    ''' </summary>
    Dim oname As String
    Dim namedd As String
    ''' <summary>
    ''' Changes column acount from old to neu in the table produced by three Modify_table passes
    ''' over acount. Each row's serial goes to update_record3. If nothing matches, no update runs.
    ''' Any exception ends the routine with caption A2536, and rows already updated stay changed.
    ''' </summary>
    Sub update_acount4(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            Dim data_row As DataRow
            Dim ser As Integer
            If acount = "المصروفات الكلية  -4" Then
                acount = acount
            End If

            ' Three passes here and in update_acount8; update_acount, update_acount1 and
            ' update_acount2 apply four, so the same argument is not necessarily turned into the
            ' same table name by these routines.
            y = Modify_table(acount)
            y = Modify_table(y)
            y = Modify_table(y)
            strSQL = "select * from " + y + " where acount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' If(old, "") gives the parameter a value even when old is Nothing, so a null old is
            ' searched as an empty string.
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            ' Fill brings every match into memory first, so the updates made in the loop cannot
            ' change which rows the loop visits.
            data_adapter.Fill(data_set)
            ' Count - 1 is the last row index: with 3 matches k runs 0, 1, 2; with none the range
            ' is 0 To -1 and the body never runs.
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row17 = data_set.Tables(0).Rows(k)
                ' Assigning to the Integer ser converts the serial column value, which is then the
                ' key for the update.
                ser = data_row17("serial")
                Call update_record3(y, neu, ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2536")

        End Try
    End Sub
    ''' <summary>
    ''' Renames column acount1 from old to neu in the table named by acount itself, with no
    ''' Modify_table pass. The query text, adapter, data set, row, last index and serial all live
    ''' outside this method, so they keep this call's values afterwards.
    ''' </summary>
    Sub update_acount11(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try


            strSQL3 = "select * from " + acount + " where acount1 = @old"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            ' kk1 is the last index; an empty result gives -1 and the loop is skipped.
            kk1 = data_set3.Tables(0).Rows.Count - 1
            For guh = 0 To kk1
                data_row = data_set3.Tables(0).Rows(guh)
                ser = data_row("serial")

                ' ser is passed to update_record6's String parameter t4, so the serial is bound as
                ' text in the serial = @t4 comparison.
                Call update_record6(acount, "acount1", neu, "serial", ser)

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4280")
        End Try
    End Sub
    ''' <summary>
    ''' Two passes over the table named by acount. The first finds rows whose acount equals old,
    ''' hands them to update_record3 and also copies the trimmed TextBox1, TextBox2 and TextBox4
    ''' texts into bon11, bon10 and bon8. The second finds rows whose gacount equals old and hands
    ''' them to update_record8. Any exception calls insert_tableeeee1 with acount before the A4264
    ''' message.
    ''' </summary>
    Sub update_acount10(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim ser As Integer
            strSQL = "select * from " + acount + " where acount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record3(acount, neu, ser)
                ' Each of these is its own statement, so if a later one fails the earlier ones for
                ' the same row are kept.
                Call update_record6(acount, "bon11", TextBox1.Text.Trim, "serial", ser)
                Call update_record6(acount, "bon10", TextBox2.Text.Trim, "serial", ser)
                Call update_record6(acount, "bon8", TextBox4.Text.Trim, "serial", ser)
            Next
            ' A fresh query on gacount: a row holding old in both acount and gacount is visited in
            ' both passes, but in this pass it gets no text box columns.
            strSQL = "select * from " + acount + " where gacount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record8(acount, neu, ser)
            Next
        Catch ex As Exception
            ' Runs before the message is shown, with the same name that was queried, since this
            ' routine does not transform acount.
            insert_tableeeee1(acount)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4264")
        End Try
    End Sub
    ''' <summary>
    ''' Same two passes as update_acount10 (acount through update_record3, then gacount through
    ''' update_record8), but on the table from four Modify_table passes and without the text box
    ''' columns. A failure calls insert_tableeeee1 with the raw acount, not the derived name y,
    ''' before the A1590 message.
    ''' </summary>
    Sub update_acount(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            ' Four chained Modify_table passes; each takes the previous pass's result as input.
            y = Modify_table(acount)
            y = Modify_table(y)
            y = Modify_table(y)
            y = Modify_table(y)
            Dim ser As Integer
            strSQL = "select * from " + y + " where acount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record3(y, neu, ser)
            Next
            ' The second search still uses old; the first pass did not change gacount, so these
            ' matches are unaffected by it.
            strSQL = "select * from " + y + " where gacount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record8(y, neu, ser)
            Next
        Catch ex As Exception
            insert_tableeeee1(acount)

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1590")
        End Try
    End Sub
    ''' <summary>
    ''' Makes three passes over bill5, finding rows whose opp_aco, m_center or acount equals oname,
    ''' in that order. For each match, the same column is set to namedd in table t1 for the row with
    ''' that serial. Rows are always selected from bill5, whatever t1 names. An exception in any
    ''' pass skips the remaining passes and shows A2484.
    ''' </summary>
    Sub update_bill5(ByVal t1 As String, ByVal oname As String, ByVal namedd As String)
        Try


            ' Only the search reads bill5; each update below goes to t1, matched by serial.
            strSQL4 = "select * from bill5 where opp_aco = @oname "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", If(oname, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For guh = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(guh)
                ser = data_row4("serial")
                Call update_record6(t1, "opp_aco", namedd, "serial", ser)
                ' Sppr gets the current and the last index, then ppr is copied into the bar. A
                ' value outside the bar's Minimum to Maximum throws ArgumentOutOfRangeException,
                ' which ends all passes through the outer Catch.
                Call Sppr(guh, kk4)
                ProgressBar1.Value = ppr

            Next

            ' Each pass restarts guh at 0 with its own kk4, so the bar is driven anew for every
            ' column.
            strSQL4 = "select * from bill5 where m_center = @oname "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", If(oname, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For guh = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(guh)
                ser = data_row4("serial")
                Call update_record6(t1, "m_center", namedd, "serial", ser)
                Call Sppr(guh, kk4)
                ProgressBar1.Value = ppr

            Next

            strSQL4 = "select * from bill5 where acount = @oname "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@oname", If(oname, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For guh = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(guh)
                ser = data_row4("serial")
                Call update_record6(t1, "acount", namedd, "serial", ser)
                Call Sppr(guh, kk4)
                ProgressBar1.Value = ppr

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2484")
        End Try
    End Sub
    Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        Dim sSQL As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        Dim oCmd1 As New SqlCommand(sSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2485")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as update_record6, but sets three columns (t1, t3, t5) to t2, t4 and t6 in one
    ''' statement for the rows where t7 equals t8, so the three values change together or not at
    ''' all. The connection is opened and closed the same way and errors show A5156.
    ''' </summary>
    Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        Dim sSQL As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4, " & t5 & " = @t6 where " & t7 & " = @t8"
        Dim oCmd1 As New SqlCommand(sSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmd1.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5156")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six independent passes over the four-pass table for acount, opp_aco, m_center, m_discount,
    ''' m_tran and amo4, each searched for old and rewritten to neu by serial. With old A, neu B,
    ''' row 5 having acount and opp_aco set to A and row 7 having m_center set to A: pass one
    ''' updates row 5's acount, pass two updates row 5's opp_aco, pass three updates row 7's
    ''' m_center, and the other passes find nothing.
    ''' </summary>
    Sub update_acount1(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            y = Modify_table(acount)
            y = Modify_table(y)
            y = Modify_table(y)
            y = Modify_table(y)
            Dim ser As Integer
            strSQL = "select * from " + y + " where acount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "acount", neu, "serial", ser)
            Next
            ' Each column gets its own query, because only the column that matched may be
            ' rewritten; the other columns of the same row keep their values.
            strSQL = "select * from " + y + " where opp_aco = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "opp_aco", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where m_center = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "m_center", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where m_discount = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "m_discount", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where m_tran = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "m_tran", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where amo4 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "amo4", neu, "serial", ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1442")
        End Try
    End Sub
    ''' <summary>
    ''' Same per-column renaming as update_acount1, on the four-pass table, for columns bill902,
    ''' bill903, bill919 and bill924. A failure partway leaves earlier columns already rewritten and
    ''' shows A2534.
    ''' </summary>
    Sub update_acount2(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            y = Modify_table(acount)
            y = Modify_table(y)
            y = Modify_table(y)
            y = Modify_table(y)
            Dim ser As Integer
            strSQL = "select * from " + y + " where bill902 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill902", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where bill903 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill903", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where bill919 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill919", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where bill924 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill924", neu, "serial", ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2534")
        End Try
    End Sub
    ''' <summary>
    ''' Per-column renaming of taa06 and taa07 on the table from three Modify_table passes; failures
    ''' show A3005.
    ''' </summary>
    Sub update_acount8(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            y = Modify_table(acount)
            y = Modify_table(y)
            y = Modify_table(y)
            Dim ser As Integer
            strSQL = "select * from " + y + " where taa06 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa06", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa07 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa07", neu, "serial", ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3005")
        End Try
    End Sub
    ''' <summary>
    ''' Renames bill23 and then bill24 from old to neu in the table named by acount as given. y is
    ''' just a copy of acount, with no Modify_table pass.
    ''' </summary>
    Sub update_acount9(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            y = acount
            Dim ser As Integer
            strSQL = "select * from " + y + " where bill23 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill23", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where bill24 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "bill24", neu, "serial", ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3006")
        End Try
    End Sub
    ''' <summary>
    ''' Renames six columns (taa44, taa45, taa46, taa47, taa52 and taa66) in the table named by
    ''' acount as given, one query and one update per matching row for each column. An exception
    ''' stops the remaining columns and shows A4810.
    ''' </summary>
    Sub update_acount12(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try

            Dim strSQL As String
            Dim data_adapter As System.Data.SqlClient.SqlDataAdapter
            Dim data_set As New DataSet
            Dim y As String
            y = acount
            Dim ser As Integer
            strSQL = "select * from " + y + " where taa44 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa44", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa45 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa45", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa46 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa46", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa47 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa47", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa52 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa52", neu, "serial", ser)
            Next
            strSQL = "select * from " + y + " where taa66 = @old"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            For k = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(k)
                ser = data_row("serial")
                Call update_record6(y, "taa66", neu, "serial", ser)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4810")
        End Try
    End Sub

End Class
