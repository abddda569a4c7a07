' Writes the form's grid contents to SQL Server tables through a set of small command helpers.
' Each helper opens the shared connection held by oCmd, runs one parameterized statement and
' closes the connection again. up_others coordinates the work. It checks whether rows keyed by
' scom with snum zero already exist for a table, deletes them through delet_record1 if so, and
' then inserts the non-blank grid rows through the insert_record variant that matches that table's
' column count. All helpers bind values through add_values, so the @p placeholders in every
' statement are numbered by argument position, and errors are reported in a message box rather
' than rethrown.
Imports System.Data.SqlClient

Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ' DEFINE SOME VARIABLES FOR THE CLASS//

    ' DEFINE SOME SUBS FOR THE CLASS//

    Private Sub add_values(ByVal cmd As SqlCommand, ByVal ParamArray values() As Object)
        ' Placeholders are numbered from one in argument order, so the Nth value passed binds to
        ' @pN; for values ("abc", 0) this adds @p1 = "abc" and @p2 = "0".
        For k As Integer = 0 To values.Length - 1
            ' Every value is converted to a String before binding, so integer arguments reach the
            ' server as text and rely on the column type for conversion; appending an empty string
            ' turns a Nothing result from CStr into an empty string.
            cmd.Parameters.AddWithValue("@p" & (k + 1).ToString, CStr(values(k)) & "")
        Next
    End Sub

    ''' <summary>
    ''' Replaces the stored rows of one of four tables (smat, sbon, spromat, ranom) for the key
    ''' aconame with the current contents of the matching grid; any other table name runs the select
    ''' but writes nothing.
    ''' </summary>
    Sub up_others(ByVal table_name As String, ByVal aconame As String)
        Try

            Dim com1 As String
            Dim ds As New DataSet

            'update for all table//

            com1 = "select * from " + table_name + " where scom = @p1 and snum = 0 "

            ' The select only decides which branch runs and how many times; none of its row values
            ' are copied into the inserts.
            Dim da21 As New SqlDataAdapter(com1, CSUD)
            add_values(da21.SelectCommand, aconame)

            ds = New DataSet
            da21.Fill(ds)
            Dim i111, j111 As Integer
            Dim I00, j00 As Integer
            ' i111 is the last row index, so -1 means nothing is stored yet for this scom value
            ' with snum zero.
            i111 = ds.Tables(0).Rows.Count - 1
            If i111 < 0 Then
                If table_name = "smat" Then
                    ' lin1 is used as an inclusive last grid index, so the loop visits rows 0
                    ' through lin1, and a row is written only when its first cell is non-empty.
                    For j111 = 0 To lin1
                        If DataGrid1.Item(j111, 0).ToString <> "" Then
                            ' Insertion does not use aconame; the values come from the grid cells,
                            ' TextBox18's trimmed text and constant zeros, and they must be in the
                            ' table's column order.
                            Call insert_record1("smat", DataGrid1.Item(j111, 0), DataGrid1.Item(j111, 1), DataGrid1.Item(j111, 2), DataGrid1.Item(j111, 3), DataGrid1.Item(j111, 4), DataGrid1.Item(j111, 5), 0, TextBox18.Text.Trim, 0)
                        End If
                    Next
                ElseIf table_name = "sbon" Then
                    For j111 = 0 To lin2
                        ' For sbon, and for ranom below, the blank test looks at column 1 rather
                        ' than column 0, so a row with only its first cell filled is skipped.
                        If DataGrid2.Item(j111, 1).ToString <> "" Then
                            Call insert_record2("sbon", DataGrid2.Item(j111, 0), DataGrid2.Item(j111, 1), DataGrid2.Item(j111, 2), Label12.Text, TextBox18.Text.Trim, 0)
                        End If
                    Next
                ElseIf table_name = "spromat" Then
                    For j111 = 0 To lin3
                        If DataGrid3.Item(j111, 0).ToString <> "" Then
                            Call insert_record3("spromat", DataGrid3.Item(j111, 0), DataGrid3.Item(j111, 1), DataGrid3.Item(j111, 2), DataGrid3.Item(j111, 3), DataGrid3.Item(j111, 4), DataGrid3.Item(j111, 5), DataGrid3.Item(j111, 6), Label17.Text, TextBox18.Text.Trim, 0)
                        End If
                    Next

                ElseIf table_name = "ranom" Then
                    For j111 = 0 To lin4
                        If DataGrid6.Item(j111, 1).ToString <> "" Then
                            Call insert_record10("ranom", DataGrid6.Item(j111, 0), DataGrid6.Item(j111, 1), DataGrid6.Item(j111, 2), Label101.Text, TextBox18.Text.Trim, 0)
                        End If
                    Next

                End If
            Else


                ' Runs once per stored row found by the select, and each pass performs the whole
                ' delete-and-reinsert for the table.
                For I00 = 0 To i111
                    j00 = ds.Tables(0).Rows(I00).Item("serial")

                    If table_name = "smat" Then
                        ' delet_record1 removes every row with scom = aconame and snum = 0 in one
                        ' statement, so calls after the first in this loop find nothing left to
                        ' delete.
                        For j111 = 0 To i111
                            Call delet_record1(table_name, aconame, 0)
                        Next

                        ' Reinsertion happens only after the deletes, so the grid rows replace the
                        ' rows that matched the key instead of adding to them.
                        For j111 = 0 To lin1
                            If DataGrid1.Item(j111, 0).ToString <> "" Then
                                Call insert_record1("smat", DataGrid1.Item(j111, 0), DataGrid1.Item(j111, 1), DataGrid1.Item(j111, 2), DataGrid1.Item(j111, 3), DataGrid1.Item(j111, 4), DataGrid1.Item(j111, 5), 0, TextBox18.Text.Trim, 0)
                            End If
                        Next

                    ElseIf table_name = "sbon" Then
                        For j111 = 0 To i111
                            Call delet_record1("sbon", aconame, 0)
                        Next

                        For j111 = 0 To lin2
                            If DataGrid2.Item(j111, 1).ToString <> "" Then
                                Call insert_record2("sbon", DataGrid2.Item(j111, 0), DataGrid2.Item(j111, 1), DataGrid2.Item(j111, 2), Label12.Text, TextBox18.Text.Trim, 0)
                            End If
                        Next
                    ElseIf table_name = "spromat" Then
                        For j111 = 0 To i111
                            Call delet_record1("spromat", aconame, 0)
                        Next

                        For j111 = 0 To lin3
                            If DataGrid3.Item(j111, 0).ToString <> "" Then
                                Call insert_record3("spromat", DataGrid3.Item(j111, 0), DataGrid3.Item(j111, 1), DataGrid3.Item(j111, 2), DataGrid3.Item(j111, 3), DataGrid3.Item(j111, 4), DataGrid3.Item(j111, 5), DataGrid3.Item(j111, 6), Label17.Text, TextBox18.Text.Trim, 0)
                            End If
                        Next

                    ElseIf table_name = "ranom" Then
                        For j111 = 0 To i111
                            Call delet_record1("ranom", aconame, 0)
                        Next

                        For j111 = 0 To lin4
                            If DataGrid6.Item(j111, 1).ToString <> "" Then
                                Call insert_record10("ranom", DataGrid6.Item(j111, 0), DataGrid6.Item(j111, 1), DataGrid6.Item(j111, 2), Label101.Text, TextBox18.Text.Trim, 0)
                            End If
                        Next

                    End If
                Next
            End If

        Catch ex As Exception
            ' Each helper catches its own statement errors, so this handler sees failures from the
            ' select, the fill, grid or control access, and connection-open failures from the
            ' insert helpers; once it fires, the remaining rows are not written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1484")
        End Try
    End Sub


    ''' <summary>
    ''' Inserts one row into table_name positionally, with no column list, so the twelve arguments
    ''' must match the table's column count and order exactly; the Integer t6 and t7 are still bound
    ''' as text by add_values.
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        ' The new command shares oCmd's connection, so every helper here opens and closes the same
        ' connection object and needs it closed on entry.
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        ' Open is called outside the Try, so a failure to open reaches the caller instead of this
        ' message box, and the Finally close does not run for it.
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            ' An insert failure is shown and swallowed, so the caller carries on as though the row
            ' was written.
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1485")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Nine-value positional insert that up_others uses for smat rows; the last argument is an
    ''' Integer but, like the rest, is bound as text.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1486")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Ten-value variant that differs from insert_record3 only in where the Integer argument sits,
    ''' ninth rather than tenth.
    ''' </summary>
    Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As String)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1487")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-value positional insert that up_others uses for sbon rows, with the Integer as the last
    ''' value.
    ''' </summary>
    Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1488")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Nine-value variant with the Integer argument in sixth position, unlike insert_record1 where
    ''' it is ninth.
    ''' </summary>
    Sub insert_record222(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1489")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Ten-value positional insert that up_others uses for spromat rows, with the Integer as the
    ''' last value.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1490")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Eleven-value variant; as with the others, the placeholder count must equal both the argument
    ''' count and the table's column count, or the server rejects the insert.
    ''' </summary>
    Sub insert_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As String)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "insert into " + table_name + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11)"
            add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11)
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1491")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops table_name entirely, structure included; the name is spliced into the text because SQL
    ''' Server identifiers cannot be bound as parameters.
    ''' </summary>
    Sub delet_table(ByVal table_name As String)
        Dim ocmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ocmd1.CommandText = "drop table " + table_name
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1492")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row whose serial equals t1; the delete helpers open the connection inside the
    ''' Try, so open failures are shown here rather than passed to the caller.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As Integer)
        Dim val1 As String = "delete from " + table_name + " where serial = @p1"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1493")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name matching both scom = t1 and snum = t2; up_others calls it
    ''' with snum 0 to clear rows before reinserting.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim val1 As String = "delete from " + table_name + " where scom = @p1 and snum = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1494")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the rows for one material under one scom value.
    ''' </summary>
    Sub delet_record70(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim val1 As String = "delete from " + table_name + " where material = @p1 and scom = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1495")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Matches on the rname and rnumber pair, with the Integer t2 bound as text like every other
    ''' value.
    ''' </summary>
    Sub delet_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        Dim val1 As String = "delete from " + table_name + " where rname = @p1 and rnumber = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1496")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Matches on the bnumber and bkind pair; delet_record112 applies the same filter without
    ''' bkind.
    ''' </summary>
    Sub delet_record111(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim val1 As String = "delete from " + table_name + " where bnumber = @p1 and bkind = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1497")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes all rows with the given bnumber, whatever their bkind.
    ''' </summary>
    Sub delet_record112(ByVal table_name As String, ByVal t1 As String)
        Dim val1 As String = "delete from " + table_name + " where bnumber = @p1"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1498")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes all rows with the given rnumber, whatever their rname.
    ''' </summary>
    Sub delet_record113(ByVal table_name As String, ByVal t1 As String)
        Dim val1 As String = "delete from " + table_name + " where rnumber = @p1"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1499")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Example: delet_record2("smat", "scom", "X", "snum", "0") builds delete from smat where
        ' scom = @p1 and snum = @p2 with @p1 = "X" and @p2 = "0".
        Dim val1 As String = "delete from " + table_name + " where " + t1 + " = @p1 and " + t3 + " = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t2, t4)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1500")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Renames the object named table_name to t1 through sp_rename; unlike delet_table, both names
    ''' travel as parameters because the procedure takes them as values.
    ''' </summary>
    Sub rename_table(ByVal table_name As String, ByVal t1 As String)
        Dim val1 As String = "exec sp_rename @p1,@p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, table_name, t1)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1501")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets schek to t1 on every row sharing the scom value t2, not on a single row.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String)
        Dim val1 As String = "update " + table_name + " set  schek = @p1 where scom = @p2"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        ' t1 to t12 fill the twelve columns in the order listed, and t13 picks the row by serial,
        ' so argument order must follow this SET list rather than the table's column order.
        Dim val1 As String = "update " + table_name + " set  snumber = @p1, sname = @p2, sprim = @p3, scom = @p4, sfraction = @p5, flength = @p6, schek = @p7, cost_cen = @p8, cost_cen3 = @p9, cost_cen4 = @p10, stor_in = @p11, stor_out = @p12 where serial = @p13"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1503")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites all nine listed columns of the row whose serial is t10, including its scom and snum
    ''' key values.
    ''' </summary>
    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As Integer)
        Dim val1 As String = "update " + table_name + " set  material = @p1, amo = @p2, unite = @p3, med = @p4, ssum = @p5, stor = @p6, gen_sum = @p7, scom = @p8, snum = @p9 where serial = @p10"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1504")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for six columns, with t7 as the serial of the row to change; t6 and t7 are
    ''' Integers but are bound as text.
    ''' </summary>
    Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer)
        Dim val1 As String = "update " + table_name + " set  deb = @p1, acount = @p2, decl = @p3, gsum = @p4, scom = @p5, snum = @p6 where serial = @p7"
        Dim ocmd1 As New SqlCommand(val1, oCmd.Connection)
        add_values(ocmd1, t1, t2, t3, t4, t5, t6, t7)
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch em As Exception
            MsgBox(em.Message, MsgBoxStyle.Exclamation, "DorroRio - A1505")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
