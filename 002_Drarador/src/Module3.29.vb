' Runs batch data corrections and table creation against SQL Server through the connection string
' CSUD. fix_bill5_mat reads bill5 and treetable1 and pushes per-row corrections through
' update_record5 and update_record6, and update_basic1 stamps the rows of basics through
' update_record_bas2. Each update_record routine builds one UPDATE statement, binds the values as
' parameters, opens its own connection, executes, and closes that connection in Finally. Several
' of them take alternating column-name and value arguments. Database errors are shown in a message
' box with a code and are not rethrown, so a caller cannot tell whether a write succeeded.
Imports System.Data.SqlClient
Partial Module Module3


    ''' <summary>
    ''' Runs in two passes. The first pass fixes the unit code on each bill5 row using the matching
    ''' treetable1 material. The second pass walks each treetable1 material with mchek = 1, opens
    ''' the table derived from its mcom value, and rewrites the rows of a fixed bkind in that table.
    ''' Each write opens its own connection with no transaction. An exception at any point ends the
    ''' whole routine in the Catch, and the rows already updated stay changed.
    ''' </summary>
    Public Sub fix_bill5_mat()
        Try
            Dim ss, mnum, mat_name As String
            Dim p1, b6 As String
            Dim serial As String

            Dim unit1, unit11, unit12, unit13 As String

            ' The rows are ordered by bnumber, so the corrections are applied bill by bill in
            ' ascending bill number order.
            strSQL1 = "select * from bill5 order by bnumber"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' CStr on a DBNull column throws an InvalidCastException. A bill5 row with a null
                ' material, unite or serial therefore jumps straight to the Catch and stops both
                ' passes.
                mat_name = CStr(data_row1.Item("material"))
                unit1 = CStr(data_row1.Item("unite"))
                serial = CStr(data_row1.Item("serial"))

                ' The material name is bound as a parameter, so names containing quotes are
                ' matched literally. If(mat_name, "") turns Nothing into an empty string so the
                ' parameter always has a value.
                strSQL12 = "select * from treetable1 where mchek = 1 and mname = @mname "
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@mname", If(mat_name, ""))
                data_set12 = New DataSet()
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                ' kk12 is the row count minus one, so this test passes only when exactly one
                ' active material matches. When no material matches (kk12 = -1) or the name is
                ' duplicated (kk12 >= 1), the bill row is left as it is.
                If kk12 = 0 Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    unit11 = CStr(data_row12.Item("unite1"))
                    unit12 = CStr(data_row12.Item("unite2"))
                    unit13 = CStr(data_row12.Item("unite3"))
                    ' The bill's unit is compared with the material's three unit columns in order,
                    ' and the first match decides which code becomes p1. For example, if unite is
                    ' equal to unite2 but not to unite1, p1 is taken from trem10. If unite1 and
                    ' unite2 hold the same text, the first branch wins and mnumber is used.
                    If unit1 = unit11 Then
                        p1 = CStr(data_row12.Item("mnumber"))
                    ElseIf unit1 = unit12 Then
                        p1 = CStr(data_row12.Item("trem10"))
                    ElseIf unit1 = unit13 Then
                        p1 = CStr(data_row12.Item("trem11"))
                    Else
                        ' When the bill unit matches none of the three units, p1 stays Nothing and
                        ' the Nothing test below skips the update for that row.
                        p1 = Nothing
                    End If
                    mnum = CStr(data_row12.Item("mname"))
                    ' update_record5 receives the table name, the chosen code and the bill row's
                    ' serial. It is called once per qualifying bill row, and each call makes its
                    ' own round trip to the database.
                    If p1 IsNot Nothing Then update_record5("bill5", p1, serial)
                End If
            Next

            ' The second pass reuses strSQL1, data_adapter1, data_set1, kk1 and data_row1, which
            ' replaces the bill5 results from the first pass. That is harmless here only because
            ' the first loop has already finished.
            strSQL1 = "select * from treetable1 where mchek = 1"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                b6 = CStr(data_row1.Item("mcom"))
                mnum = CStr(data_row1.Item("mname"))
                p1 = CStr(data_row1.Item("mnumber"))
                ' The mcom value is passed through Modify_table three times in a row, and only the
                ' final result is used as the table name. Removing a call changes the name that
                ' gets queried.
                b6 = Modify_table(b6)
                b6 = Modify_table(b6)
                b6 = Modify_table(b6)
                ' ss holds the fixed bkind literal. It is inlined into the SQL text inside single
                ' quotes and is not bound as a parameter.
                ss = "أول مدة"
                ' The table name b6 is concatenated into the query, so it must resolve to an
                ' existing table that has bkind, bdate, bnumber and serial columns. If it does
                ' not, Fill throws and the routine ends in the Catch, and the remaining materials
                ' are not processed.
                strSQL13 = "select * from " & b6 & " where bkind = '" & ss & "' order by bdate,bnumber"
                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_set13 = New DataSet()
                data_adapter13.Fill(data_set13)

                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' Every matching row in that table gets update_record6 with the material's mname
                ' and mnumber. The rows are visited in bdate, then bnumber, order.
                For j = 0 To kk13
                    data_row13 = data_set13.Tables(0).Rows(j)
                    serial = CStr(data_row13.Item("serial"))
                    update_record6(b6, mnum, p1, serial)
                Next
            Next

        Catch ex As Exception
            ' The message code identifies this routine in the message the user sees. Nothing is
            ' logged, and the routine returns normally after showing the message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2453")
        End Try
    End Sub
    ''' <summary>
    ''' Sets diskind and bill4 on the one row whose serial equals t3 in the given table. table_name
    ''' is concatenated into the SQL, so it must be a valid table identifier. The three values are
    ''' bound as parameters, and Nothing is sent as an empty string.
    ''' </summary>
    Public Sub update_record4_4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        ' oCmd is not declared in this method. It is only used to carry the new connection, and
        ' the statement actually runs through cmd. Any other code that reads oCmd afterwards sees
        ' the command made by the most recent update call.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        strSQL = "update " & table_name & " set  diskind = @t1, bill4 = @t2 where serial = @t3"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        ' AddWithValue with a Nothing value leaves the parameter without a value, and SQL Server
        ' then rejects the command because the parameter was not supplied. The If(..., "")
        ' fallback prevents this.
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2503")
        Finally
            ' Close runs whether or not the execute succeeded. Calling Close on a connection that
            ' never opened does not throw.
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Writes nine columns (bas43 and bas50 through bas57) on the one row whose serial equals t10.
    ''' All values are sent as strings, and SQL Server converts them to the column types. A value
    ''' that cannot be converted fails the whole statement, and the failure shows up as the A2528
    ''' message.
    ''' </summary>
    Public Sub update_record_bas(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String


        strSQL = "update " & table_name & " set  bas43 = @t1,bas50 = @t2, bas51 = @t3, bas52 = @t4, bas53 = @t5, bas54 = @t6 , bas55 = @t7 , bas56 = @t8, bas57 = @t9 where serial = @t10"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2528")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets bas84 to "10" on every row in basics. It does this by reading all of the serials and
    ''' then calling update_record_bas2 once per row, so a table of n rows costs n separate
    ''' connections and statements. If basics is empty, kk13 is -1 and the loop body never runs.
    ''' </summary>
    Public Sub update_basic1()
        Try
            Dim serial As String

            strSQL13 = "select * from basics"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)

            kk13 = data_set13.Tables(0).Rows.Count - 1
            For j = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(j)
                ' A null serial makes CStr throw. The Catch then stops the loop, and the rows
                ' processed before it keep their new value.
                serial = CStr(data_row13.Item("serial"))
                update_record_bas2("basics", "10", serial)

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2695")
        End Try
    End Sub


    ''' <summary>
    ''' Updates the single column bas84 for the row whose serial equals t2. This is the routine
    ''' update_basic1 calls once per row.
    ''' </summary>
    Public Sub update_record_bas2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String


        strSQL = "update " & table_name & " set  bas84 = @t1 where serial = @t2"


        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2696")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes bas62, snumshow, bas18, bas19 and bas21 on the row whose serial equals t6. The
    ''' parameters are positional, so t1 goes to bas62 and t2 goes to snumshow.
    ''' </summary>
    Public Sub update_record_bas1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String


        strSQL = "update " & table_name & " set  bas62 = @t1,snumshow = @t2,   bas18 = @t3, bas19 = @t4, bas21 = @t5 where serial = @t6"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2548")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the six columns bon2 through bon7 on the row whose serial equals t7. The numbering is
    ''' shifted by one, so t1 is stored in bon2 and t6 is stored in bon7.
    ''' </summary>
    Public Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String


        strSQL = "update " & table_name & " set  bon2 = @t1,bon3 = @t2, bon4 = @t3, bon5 = @t4, bon6 = @t5, bon7 = @t6 where serial = @t7"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2540")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub update_record12(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        ' The statement ends after the last assignment with no WHERE clause, so every row in the
        ' table receives the sixteen values. The column names are spliced into the text and are
        ' not bound, so each must be a valid column of table_name. The same column name given
        ' twice makes SQL Server reject the statement.
        strSQL = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        ' Only the even arguments are bound as parameters. The odd ones have already been used as
        ' column names in the SQL text.
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd.Parameters.AddWithValue("@t14", If(t14, ""))
        cmd.Parameters.AddWithValue("@t16", If(t16, ""))
        cmd.Parameters.AddWithValue("@t18", If(t18, ""))
        cmd.Parameters.AddWithValue("@t20", If(t20, ""))
        cmd.Parameters.AddWithValue("@t22", If(t22, ""))
        cmd.Parameters.AddWithValue("@t24", If(t24, ""))
        cmd.Parameters.AddWithValue("@t26", If(t26, ""))
        cmd.Parameters.AddWithValue("@t28", If(t28, ""))
        cmd.Parameters.AddWithValue("@t30", If(t30, ""))
        cmd.Parameters.AddWithValue("@t32", If(t32, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2601")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Uses the same column/value pairing as update_record12, but with twelve pairs (t1/t2 through
    ''' t23/t24). The statement again has no WHERE clause, so the assignment covers the whole table.
    ''' </summary>
    Public Sub update_record27(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        strSQL = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd.Parameters.AddWithValue("@t14", If(t14, ""))
        cmd.Parameters.AddWithValue("@t16", If(t16, ""))
        cmd.Parameters.AddWithValue("@t18", If(t18, ""))
        cmd.Parameters.AddWithValue("@t20", If(t20, ""))
        cmd.Parameters.AddWithValue("@t22", If(t22, ""))
        cmd.Parameters.AddWithValue("@t24", If(t24, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3004")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same column/value pairing with nine pairs (t1/t2 through t17/t18), and it applies
    ''' to every row of table_name.
    ''' </summary>
    Public Sub update_record29(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        strSQL = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd.Parameters.AddWithValue("@t14", If(t14, ""))
        cmd.Parameters.AddWithValue("@t16", If(t16, ""))
        cmd.Parameters.AddWithValue("@t18", If(t18, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3009")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        strSQL = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2609")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sets one column named by t1 to t2 on every row of the table. Unlike the other updaters, it
    ''' also creates the command inside the Try, so a failure while building it is reported here
    ''' too.
    ''' </summary>
    Public Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)

            Dim strSQL As String

            strSQL = "update " & table_name & " set " & t1 & " = @t2"

            Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))

            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4014")
        Finally
            ' This Finally closes oCmd.Connection, which it reaches through the shared oCmd
            ' variable.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same column/value pairing with thirteen pairs (t1/t2 through t25/t26), and it
    ''' applies to every row of table_name. Its message code begins with R rather than A.
    ''' </summary>
    Public Sub update_record47(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL As String

        strSQL = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26"

        Dim cmd As SqlCommand = New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd.Parameters.AddWithValue("@t14", If(t14, ""))
        cmd.Parameters.AddWithValue("@t16", If(t16, ""))
        cmd.Parameters.AddWithValue("@t18", If(t18, ""))
        cmd.Parameters.AddWithValue("@t20", If(t20, ""))
        cmd.Parameters.AddWithValue("@t22", If(t22, ""))
        cmd.Parameters.AddWithValue("@t24", If(t24, ""))
        cmd.Parameters.AddWithValue("@t26", If(t26, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1254")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table with an identity primary key serial, starting at 1 and stepping by 1, plus
    ''' varchar(MAX) text columns. acount, declaration, dedate and bkind are declared NOT NULL, so
    ''' any insert into this table must supply those four columns.
    ''' </summary>
    Public Sub insert_table1(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' If a table of that name already exists, SQL Server rejects the CREATE and the error
            ' appears as the A3223 message. Nothing is created or altered in that case.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz varchar(MAX),amo varchar(MAX), amla  varchar(MAX), price  varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX) )"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3223")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table whose shape is an identity key serial, an int column taa01, and 209
    ''' varchar(1200) columns named taa02 through taa210. Code that reads or writes it addresses the
    ''' columns by these taa names.
    ''' </summary>
    Public Sub insert_table_u(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The column list is one literal, so adding or removing a taa column means editing
            ' this string directly. As in insert_table1, a name that already exists makes the
            ' CREATE fail into the message box.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3180")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


End Module
