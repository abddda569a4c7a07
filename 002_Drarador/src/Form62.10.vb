' Bulk-renames values in the strmov table, and writes single rows back to SQL Server for other
' tables, all over the connection string CSUD. Each update_acount method first fills data_set4
' through data_adapter4 with the rows that match a parameterized select. It then walks those rows
' by index and hands each row's serial to one of the update_record methods, which runs one UPDATE
' keyed on that value. The select and the loop share form-wide variables (strSQL4, data_adapter4,
' data_set4, kk4, data_row4, rr, ser, serial), so two of these methods must not run interleaved.
' Every update_record call opens and closes its own connection, so N rows cost N round trips with
' no enclosing transaction, and errors caught inside each Try are shown in a message box whose
' title carries a code.
Imports System.Data.SqlClient

Imports System.Data.OleDb
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

#Region "2019: Definition &  public variables , sub update"

    ''' <summary>
    ''' Renames strmov12 from old to neu and stamps strmov7 with t2 on the rows picked below, one
    ''' update_record22 call per row.
    ''' </summary>
    Public Sub update_acount9(old As String, neu As String, t1 As String, t2 As String, t3 As String, t4 As String)
        Try
            ' Selects rows whose strmov12 equals old and whose strmov7 is neither t3 nor
            ' t4. Rows with a NULL strmov7 fail both <> tests and are never selected. Each
            ' selected row then gets strmov12 = neu and strmov7 = t2.
            strSQL4 = "select * from strmov where strmov12 = @old and strmov7 <> @t3 and strmov7 <> @t4 "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' If(old, "") sends an empty string for a Nothing argument, so a null old matches rows
            ' holding '' rather than NULL rows; @t3 and @t4 get the same substitution.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t3", If(t3, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set4 = New DataSet()
            ' The adapter was built from a connection string, so Fill opens and closes its own
            ' connection. The whole result set is in memory before the first update, so changing
            ' strmov12 or strmov7 during the loop cannot change which rows are visited.
            data_adapter4.Fill(data_set4)

            ' kk4 is the last row index. With 3 rows it is 2 and rr runs 0, 1, 2; with no rows it
            ' is -1, the For body never runs, nothing is updated and the progress bar is left
            ' untouched.
            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ' The serial read here is the key that update_record22 matches with "where serial
                ' = @t6". If several strmov rows shared one serial, every one of them would be
                ' rewritten on each pass.
                ser = data_row4("serial")

                ' update_record22 catches its own errors and shows message A5315, so a failed row
                ' update does not stop the loop. Only errors from the select, from reading the row
                ' or from the progress bar reach the Catch below; those abandon the remaining
                ' rows, while the earlier updates have already been committed one by one.
                update_record22("strmov", "strmov12", neu, "strmov7", t2, "serial", ser)

                ' ProgressBar1.Value is taken from ppr right after Sppr receives the current and
                ' last index, so the bar shows whatever that call leaves in ppr. A value outside
                ' the bar's Minimum to Maximum range raises an exception, which ends the loop
                ' through the Catch.
                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5314")
        End Try
    End Sub
    ''' <summary>
    ''' Same shape as update_acount9, but rows whose strmov7 equals t1 or t4 are skipped, and the
    ''' kept rows get strmov12 = neu and strmov7 = t3. Rows already holding t3 are still selected
    ''' and keep that value while their strmov12 changes; NULL strmov7 rows are excluded by the
    ''' &lt;&gt; tests as in update_acount9.
    ''' </summary>
    Public Sub update_acount11(old As String, neu As String, t1 As String, t2 As String, t3 As String, t4 As String)
        Try
            strSQL4 = "select * from strmov where strmov12 = @old and strmov7 <> @t1 and strmov7 <> @t4 "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")

                update_record22("strmov", "strmov12", neu, "strmov7", t3, "serial", ser)

                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5318")
        End Try
    End Sub
    ''' <summary>
    ''' Excludes rows whose strmov7 equals t1 or t3, then writes t3 into strmov7 and neu into
    ''' strmov12 on the rows it keeps. Rows whose strmov7 was t1 or t3 therefore keep strmov12 = old
    ''' after the run.
    ''' </summary>
    Public Sub update_acount12(old As String, neu As String, t1 As String, t2 As String, t3 As String, t4 As String)
        Try
            strSQL4 = "select * from strmov where strmov12 = @old and strmov7 <> @t1 and strmov7 <> @t3 "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t3", If(t3, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")

                update_record22("strmov", "strmov12", neu, "strmov7", t3, "serial", ser)

                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5319")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the strmov7 value t1 with t2 on each row that held t1 at the time of the select,
    ''' one UPDATE per row through update_record23 keyed on serial. If t1 equals t2, the rows are
    ''' rewritten with the same value.
    ''' </summary>
    Public Sub update_acount10(t1 As String, t2 As String)
        Try
            strSQL4 = "select * from strmov where strmov7 = @t1 "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")

                update_record23("strmov", "strmov7", t2, "serial", ser)

                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5317")
        End Try
    End Sub
    ''' <summary>
    ''' Moves rows from strmov5 = old to strmov5 = neu, and in the same UPDATE sets strmov13 and
    ''' strmov14, one statement per matching row.
    ''' </summary>
    Public Sub update_acount8(old As String, neu As String, t1 As String, t2 As String)
        Try
            strSQL4 = "select * from strmov where strmov5 = @old "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ser = data_row4("serial")

                ' update_record21 takes column/value pairs: (strmov5, neu), (strmov13, t2),
                ' (strmov14, t1), then the key column serial with its value. Note that t2 goes to
                ' strmov13 and t1 to strmov14.
                update_record21("strmov", "strmov5", neu, "strmov13", t2, "strmov14", t1, "serial", ser)

                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5313")
        End Try
    End Sub
    ''' <summary>
    ''' Every row of table tb1 whose column cl1 equals old gets cl1 = neww via update_record14. That
    ''' method keys the write on a column literally named serial, so tb1 must have that column as
    ''' well as cl1.
    ''' </summary>
    Public Sub update_acount5(tb1 As String, cl1 As String, old As String, neww As String)
        Try
            ' Table and column names cannot be bound as SQL parameters, so tb1 and cl1 are put
            ' into the text as given and must be valid identifiers. A bad name makes Fill throw,
            ' and A4001 appears before any row is touched.
            strSQL4 = "select * from " & tb1 & " where " + cl1 + " = @old "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            For rr = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(rr)
                ' This loop stores the key in serial rather than ser; update_record14 receives it
                ' as its string key argument.
                serial = data_row4("serial")

                update_record14(tb1, cl1, neww, serial)

                Sppr(rr, kk4)
                ProgressBar1.Value = ppr
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4001")
        End Try
    End Sub
#End Region

#Region "2019: sub update"

#Region "Definitions"
    ''' <summary>
    ''' Sets one column t1 to t2 on rows where column t3 equals t4. Both column names go into the
    ''' SQL text and both values are bound as parameters, so the statement can touch many rows when
    ''' t3 is not a unique key.
    ''' </summary>
    Public Sub update_record6(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        ' oCmd only carries the new connection. The statement runs through cmd on oCmd.Connection,
        ' and the Finally closes that connection through oCmd.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        ' Building the connection, command and parameters happens before this Try. An exception
        ' there, for example from a malformed CSUD, goes to the caller instead of this message
        ' box.
        Try
            oCmd.Connection.Open()
            ' The affected-row count is discarded, so a key that matches no row finishes with no
            ' message.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2483")
        Finally
            ' Close does not throw on a connection that never opened, so this runs safely after a
            ' failed Open and releases the connection after a successful one.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes t2 into the material column of the row whose serial equals the integer t1.
    ''' </summary>
    Public Sub update_record3(table_name As String, t2 As String, t1 As Integer)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set material = @t2 where serial = @t1"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        ' The integer key is bound as a string (nvarchar through AddWithValue), so 42 is sent as
        ' "42", and SQL Server applies its implicit conversion when comparing it with serial.
        cmd.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1658")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same statement shape as update_record6 and update_record23: one column t1 set to t2
    ''' where column t3 equals t4. Only the message title code differs.
    ''' </summary>
    Public Sub update_record19(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5219")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets two columns at once, t1 = t2 and t3 = t4, on rows where column t5 equals t6. The column
    ''' names are placed into the text and the three values are parameters.
    ''' </summary>
    Public Sub update_record20(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4 where " & t5 & " = @t6"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5220")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes material, amo1 and ppu1 on the row with serial t1. All three values are sent as
    ''' strings, so the database converts them to the column types; a value it cannot convert fails
    ''' the update and is shown as A2573.
    ''' </summary>
    Public Sub update_record13(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set material = @t2, amo1 = @t3, ppu1 = @t4 where serial = @t1"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2573")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The key t1 comes first in the argument list but binds to the where clause; t2, t3 and t4 go
    ''' to taa04, taa05 and taa07 in that order.
    ''' </summary>
    Public Sub update_record15(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set taa04 = @t2, taa05 = @t3, taa07 = @t4 where serial = @t1"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4739")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets strmov5 to t2 on the row whose serial equals the integer t1; as in update_record3, the
    ''' key travels as its decimal string.
    ''' </summary>
    Public Sub update_record4(table_name As String, t2 As String, t1 As Integer)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set strmov5 = @t2 where serial = @t1"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2261")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets column t1 to t2 on the rows whose serial equals t3. update_acount5 calls it once per
    ''' selected row.
    ''' </summary>
    Public Sub update_record14(table_name As String, t1 As String, t2 As String, t3 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 where serial = @t3"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4002")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets four columns (t1/t2, t3/t4, t5/t6, t7/t8) where column t9 equals t10. Odd arguments are
    ''' column names placed in the text and even ones are bound values, so swapping a pair puts a
    ''' value where a column name belongs and breaks the statement.
    ''' </summary>
    Public Sub update_record18(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6," & t7 & " = @t8 where " & t9 & " = @t10"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5107")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same odd-name, even-value layout with three pairs plus a key pair; update_acount8
    ''' calls it.
    ''' </summary>
    Public Sub update_record21(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4," & t5 & " = @t6 where " & t7 & " = @t8"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5312")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes two column/value pairs and a key pair. update_acount9, update_acount11 and
    ''' update_acount12 call it with strmov12 and strmov7, keyed on serial.
    ''' </summary>
    Public Sub update_record22(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4 where " & t5 & " = @t6"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5315")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes one column/value pair and a key pair; update_acount10 uses it to rewrite strmov7 by
    ''' serial.
    ''' </summary>
    Public Sub update_record23(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5316")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes declaration on the row whose serial equals the integer t1. Its title A1658 is also
    ''' used by update_record3, so the title alone does not say which of the two failed.
    ''' </summary>
    Public Sub update_record12(table_name As String, t2 As String, t1 As Integer)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        sqlstring = "update " & table_name & " set declaration = @t2 where serial = @t1"
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1658")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites one treetable1 row, chosen by serial tt1, with every value passed in. There is no
    ''' t5 or t55 parameter, and tt1 is the key rather than a column value. All setup sits inside
    ''' the Try, so a failure anywhere from building the command to executing it shows A1437.
    ''' </summary>
    Public Sub up_mat_rec(tt1 As String, t1 As String, t2 As String, t3 As String, t4 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String,
                    t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String,
                    t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String,
                    t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String,
                    t53 As String, t54 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String,
                    t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String,
                    t78 As String, t79 As String, t80 As String, t81 As String, t82 As String, t83 As String, t84 As String, t85 As String, t86 As String, t87 As String, t88 As String, t89 As String,
                    t90 As String, t91 As String, t92 As String, t93 As String, t94 As String, t95 As String, t96 As String, t97 As String, t98 As String, t99 As String, t100 As String, t101 As String,
                    t102 As String, t103 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim sqlstring As String
            ' Placeholders do not follow the column numbers everywhere: trem9 takes @t75, trem10
            ' to trem23 take @t61 to @t74, trem24 to trem27 take @t76 to @t79, trem30, trem32 and
            ' trem33 take @t80 to @t82, trem28 and trem29 take @t96 and @t97, and trem91 takes
            ' @t103. Any change must be made in the SQL text, the signature and the matching
            ' AddWithValue together.
            sqlstring = "update treetable1 set mnumber = @t1, mname = @t2, mprime = @t3, mcom = @t4, mfraction = @t6, flength = @t7, mchek = @t8," &
                        " unite1 = @t9, unite2 = @t10, mod = @t11 , size = @t12 , color = @t13 , from_in = @t14 , shr = @t15 , note = @t16, sub1 = @t17, unite3 = @t18, sub2 = @t19, pricing = @t20," &
                        "pro_kind = @t21, pro1 = @t22, pro2 = @t23, pro3 = @t24, pro4 = @t25, pro5 = @t26, pro6 = @t27," &
                        " use_kind = @t28, conk1 = @t29, grok1 = @t30, sailk1 = @t31, photo = @t32, conk2 = @t33, grok2 = @t34, sailk2 = @t35, conk3 = @t36, grok3 = @t37, sailk3 = @t38, conk4 = @t39, grok4 = @t40, sailk4 = @t41, conk5 = @t42, grok5 = @t43, sailk5 = @t44, conk6 = @t45, grok6 = @t46, sailk6 = @t47, ulimit = @t48, llimit = @t49, discount = @t50 ," &
                        " last_mer = @t51, cos_num = @t52, trem1 = @t53, trem2 = @t54, trem4 = @t56, trem5 = @t57, trem6 = @t58, trem7 = @t59, trem8 = @t60, trem9 = @t75, trem10 = @t61 , trem11 = @t62 , trem12 = @t63 , trem13 = @t64 , trem14 = @t65 , trem15 = @t66 , trem16 = @t67 , trem17 = @t68 , trem18 = @t69 , trem19 = @t70 , trem20 = @t71 , trem21 = @t72 , trem22 = @t73 , trem23 = @t74, trem24 = @t76 , trem25 = @t77, trem26 = @t78, trem27 = @t79, trem30 = @t80 , trem32 = @t81, trem33 = @t82 ," &
                        " trem38 = @t83, trem39 = @t84, trem40 = @t85, trem56 = @t86 , trem57 = @t87, trem58 = @t88, trem59 = @t89, trem60 = @t90, trem61 = @t91, trem62 = @t92, trem63 = @t93, trem64 = @t94, trem65 = @t95, trem28 = @t96, trem29 = @t97, " &
                        "trem66 = @t98, trem67 = @t99, trem68 = @t100, trem69 = @t101, trem70 = @t102, trem91 = @t103 " &
                        "where serial = @tt1"
            Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", If(t1, ""))
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            cmd.Parameters.AddWithValue("@t3", If(t3, ""))
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            cmd.Parameters.AddWithValue("@t6", If(t6, ""))
            cmd.Parameters.AddWithValue("@t7", If(t7, ""))
            cmd.Parameters.AddWithValue("@t8", If(t8, ""))
            cmd.Parameters.AddWithValue("@t9", If(t9, ""))
            cmd.Parameters.AddWithValue("@t10", If(t10, ""))
            ' t11 to t16 do not go through If(..., ""), but & treats Nothing as an empty string,
            ' so a null t11 is stored as a single space.
            cmd.Parameters.AddWithValue("@t11", t11 & " ")
            ' t12 to t15 are stored with one space on each side, so "XL" becomes " XL ", and t16
            ' just below gets only a leading space. Code that reads these columns back sees the
            ' padded text.
            cmd.Parameters.AddWithValue("@t12", " " & t12 & " ")
            cmd.Parameters.AddWithValue("@t13", " " & t13 & " ")
            cmd.Parameters.AddWithValue("@t14", " " & t14 & " ")
            cmd.Parameters.AddWithValue("@t15", " " & t15 & " ")
            cmd.Parameters.AddWithValue("@t16", " " & t16)
            cmd.Parameters.AddWithValue("@t17", If(t17, ""))
            cmd.Parameters.AddWithValue("@t18", If(t18, ""))
            cmd.Parameters.AddWithValue("@t19", If(t19, ""))
            cmd.Parameters.AddWithValue("@t20", If(t20, ""))
            cmd.Parameters.AddWithValue("@t21", If(t21, ""))
            cmd.Parameters.AddWithValue("@t22", If(t22, ""))
            cmd.Parameters.AddWithValue("@t23", If(t23, ""))
            cmd.Parameters.AddWithValue("@t24", If(t24, ""))
            cmd.Parameters.AddWithValue("@t25", If(t25, ""))
            cmd.Parameters.AddWithValue("@t26", If(t26, ""))
            cmd.Parameters.AddWithValue("@t27", If(t27, ""))
            cmd.Parameters.AddWithValue("@t28", If(t28, ""))
            cmd.Parameters.AddWithValue("@t29", If(t29, ""))
            cmd.Parameters.AddWithValue("@t30", If(t30, ""))
            cmd.Parameters.AddWithValue("@t31", If(t31, ""))
            cmd.Parameters.AddWithValue("@t32", If(t32, ""))
            cmd.Parameters.AddWithValue("@t33", If(t33, ""))
            cmd.Parameters.AddWithValue("@t34", If(t34, ""))
            cmd.Parameters.AddWithValue("@t35", If(t35, ""))
            cmd.Parameters.AddWithValue("@t36", If(t36, ""))
            cmd.Parameters.AddWithValue("@t37", If(t37, ""))
            cmd.Parameters.AddWithValue("@t38", If(t38, ""))
            cmd.Parameters.AddWithValue("@t39", If(t39, ""))
            cmd.Parameters.AddWithValue("@t40", If(t40, ""))
            cmd.Parameters.AddWithValue("@t41", If(t41, ""))
            cmd.Parameters.AddWithValue("@t42", If(t42, ""))
            cmd.Parameters.AddWithValue("@t43", If(t43, ""))
            cmd.Parameters.AddWithValue("@t44", If(t44, ""))
            cmd.Parameters.AddWithValue("@t45", If(t45, ""))
            cmd.Parameters.AddWithValue("@t46", If(t46, ""))
            cmd.Parameters.AddWithValue("@t47", If(t47, ""))
            cmd.Parameters.AddWithValue("@t48", If(t48, ""))
            cmd.Parameters.AddWithValue("@t49", If(t49, ""))
            cmd.Parameters.AddWithValue("@t50", If(t50, ""))
            cmd.Parameters.AddWithValue("@t51", If(t51, ""))
            cmd.Parameters.AddWithValue("@t52", If(t52, ""))
            cmd.Parameters.AddWithValue("@t53", If(t53, ""))
            cmd.Parameters.AddWithValue("@t54", If(t54, ""))
            cmd.Parameters.AddWithValue("@t56", If(t56, ""))
            cmd.Parameters.AddWithValue("@t57", If(t57, ""))
            cmd.Parameters.AddWithValue("@t58", If(t58, ""))
            cmd.Parameters.AddWithValue("@t59", If(t59, ""))
            cmd.Parameters.AddWithValue("@t60", If(t60, ""))
            cmd.Parameters.AddWithValue("@t61", If(t61, ""))
            cmd.Parameters.AddWithValue("@t62", If(t62, ""))
            cmd.Parameters.AddWithValue("@t63", If(t63, ""))
            cmd.Parameters.AddWithValue("@t64", If(t64, ""))
            cmd.Parameters.AddWithValue("@t65", If(t65, ""))
            cmd.Parameters.AddWithValue("@t66", If(t66, ""))
            cmd.Parameters.AddWithValue("@t67", If(t67, ""))
            cmd.Parameters.AddWithValue("@t68", If(t68, ""))
            cmd.Parameters.AddWithValue("@t69", If(t69, ""))
            cmd.Parameters.AddWithValue("@t70", If(t70, ""))
            cmd.Parameters.AddWithValue("@t71", If(t71, ""))
            cmd.Parameters.AddWithValue("@t72", If(t72, ""))
            cmd.Parameters.AddWithValue("@t73", If(t73, ""))
            cmd.Parameters.AddWithValue("@t74", If(t74, ""))
            cmd.Parameters.AddWithValue("@t75", If(t75, ""))
            cmd.Parameters.AddWithValue("@t76", If(t76, ""))
            cmd.Parameters.AddWithValue("@t77", If(t77, ""))
            cmd.Parameters.AddWithValue("@t78", If(t78, ""))
            cmd.Parameters.AddWithValue("@t79", If(t79, ""))
            cmd.Parameters.AddWithValue("@t80", If(t80, ""))
            cmd.Parameters.AddWithValue("@t81", If(t81, ""))
            cmd.Parameters.AddWithValue("@t82", If(t82, ""))
            cmd.Parameters.AddWithValue("@t83", If(t83, ""))
            cmd.Parameters.AddWithValue("@t84", If(t84, ""))
            cmd.Parameters.AddWithValue("@t85", If(t85, ""))
            cmd.Parameters.AddWithValue("@t86", If(t86, ""))
            cmd.Parameters.AddWithValue("@t87", If(t87, ""))
            cmd.Parameters.AddWithValue("@t88", If(t88, ""))
            cmd.Parameters.AddWithValue("@t89", If(t89, ""))
            cmd.Parameters.AddWithValue("@t90", If(t90, ""))
            cmd.Parameters.AddWithValue("@t91", If(t91, ""))
            cmd.Parameters.AddWithValue("@t92", If(t92, ""))
            cmd.Parameters.AddWithValue("@t93", If(t93, ""))
            cmd.Parameters.AddWithValue("@t94", If(t94, ""))
            cmd.Parameters.AddWithValue("@t95", If(t95, ""))
            cmd.Parameters.AddWithValue("@t96", If(t96, ""))
            cmd.Parameters.AddWithValue("@t97", If(t97, ""))
            cmd.Parameters.AddWithValue("@t98", If(t98, ""))
            cmd.Parameters.AddWithValue("@t99", If(t99, ""))
            cmd.Parameters.AddWithValue("@t100", If(t100, ""))
            cmd.Parameters.AddWithValue("@t101", If(t101, ""))
            cmd.Parameters.AddWithValue("@t102", If(t102, ""))
            cmd.Parameters.AddWithValue("@t103", If(t103, ""))
            ' If no treetable1 row has serial tt1, the update affects zero rows and no message
            ' appears.
            cmd.Parameters.AddWithValue("@tt1", If(tt1, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1437")
        Finally
            ' Runs whether or not the update succeeded, closing the connection opened above.
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region
#End Region

End Class
