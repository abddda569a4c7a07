' Keeps several tables in step through general SQL Server update, delete and insert helpers and a
' few repair routines that walk a table and rewrite its rows through them. Each helper joins the
' given table and column names into the statement text. The values go in as @p1, @p2 and onward
' parameters, bound by add_parameters in the order passed. Each helper opens its own connection,
' runs one statement, shows any exception in a message box and closes the connection, so a failure
' inside a helper does not stop the loop that called it. The repair routines first load rows into
' module-level adapters, datasets and row variables, then call a helper once per row.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Math

Imports System.IO.IsolatedStorage

Imports Microsoft.VisualBasic.FileIO

Imports Microsoft.Reporting.WinForms

Partial Module Module3
    Public Sub add_parameters(ByVal cmd As SqlClient.SqlCommand, ByVal ParamArray values() As String)
        For n As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & (n + 1), If(values(n), ""))
        Next
    End Sub
    Public Sub Fix_tre_r1()
        Try
            Dim vserial As Integer
            Dim mnub As String

            ' Rows come in mfraction order, but each update is keyed by serial, so the order only
            ' sets the sequence of the single-row updates.
            strSQL2 = "select * from treetable1 order by mfraction "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so an empty table gives -1 and the loop body never runs.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                vserial = data_row2.Item("serial")
                ' Only rows whose mchek is 1, 4 or 5 are touched, and Or evaluates all three
                ' comparisons even after one matches.
                If (data_row2.Item("mchek") = 1 Or data_row2.Item("mchek") = 4 Or data_row2.Item("mchek") = 5) Then
                    ' A null unite3 is read as empty, so it is filled from unite1 below. Rows
                    ' already written stay written, since each update commits on its
                    ' own connection.
                    mnub = If(IsDBNull(data_row2.Item("unite3")), "", CStr(data_row2.Item("unite3")))
                    ' Both "0" and an empty value count as unset: unite3 = "0" with unite1 = "12"
                    ' writes "12", while unite3 = "5" is written back unchanged as "5".
                    If mnub = "0" Or mnub = "" Then
                        mnub = data_row2.Item("unite1")
                    End If
                    r_update_record11("treetable1", "serial", vserial, "unite3", mnub)
                End If
            Next
        Catch exp As Exception
            ' Only errors in reading or walking the rows end the loop here; errors inside
            ' r_update_record11 are shown there and the loop goes on.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2595")
        End Try
    End Sub
    Public Sub update_record18(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                          ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                           ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String)

        ' oCmd is a module-level command that only carries the connection; the statement runs on
        ' the local oCmd_, which shares that connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t3 & " = @p1 ," & t5 & " = @p2 ," & t7 & " = @p3 ," & t9 & " = @p4 ," & t11 & " = @p5 ," & t13 & " = @p6 where " & t1 & " = @p7"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t4, t6, t8, t10, t12, t14, t2)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2659")
        Finally
            ' Close runs whether Open or the statement failed, so no connection is left open after
            ' an error.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' In fraction order, sets each treetable row's trea11 to aname, trea9 to aname twice followed
    ''' by anumber, with single spaces between, and trea10 to the row's 1-based position.
    ''' </summary>
    Public Sub Fix_tre1_1() 'تحويل التريكة الى حساب
        Try
            Dim vserial As Integer
            Dim anub As String

            anub = ""

            strSQL2 = "select * from treetable order by fraction "

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                vserial = data_row2.Item("serial")

                ' Example: aname "X" and anumber "7" give "X X 7".
                anub = data_row2.Item("aname") & " " & data_row2.Item("aname") & " " & data_row2.Item("anumber")

                ' trea10 receives i + 1, so the third row in fraction order gets "3". The
                ' numbering restarts from 1 on every run and follows fraction order, not serial.
                update_record21("treetable", "trea11", data_row2.Item("aname"), "trea9", anub, "trea10", i + 1, "serial", vserial)

            Next
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A3058")
        End Try


    End Sub

    ''' <summary>
    ''' Set-first layout: four column/value pairs in t1..t8 are set, and t9/t10 name the key column
    ''' and value, the reverse of update_record18.
    ''' </summary>
    Public Sub update_record44(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                         ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The placeholders follow argument order, so the values go to add_parameters without
        ' reordering.
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2 ," & t5 & " = @p3" &
            " ," & t7 & " = @p4 where " & t9 & " = @p5"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4193")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    Public Sub update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                        ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t3 & " = @p1 ," & t5 & " = @p2 where " & t1 & " = @p3"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t4, t6, t2)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2596")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sets three column/value pairs (t1..t6) on the rows where column t7 equals t8. Every matching
    ''' row is changed, not just the first.
    ''' </summary>
    Public Sub update_record21(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                        ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2," & t5 & " = @p3 where " & t7 & " = @p4"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2849")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Smallest set-first form: column t1 is set to t2 where column t3 equals t4.
    ''' </summary>
    Public Sub update_record43(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                        ByVal t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 where " & t3 & " = @p2"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4148")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record24(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                         ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                         ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                          ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2,"
        sqlstring = sqlstring & t5 & " = @p3,"
        sqlstring = sqlstring & t7 & " = @p4,"
        sqlstring = sqlstring & t9 & " = @p5,"
        sqlstring = sqlstring & t11 & " = @p6,"
        sqlstring = sqlstring & t13 & " = @p7,"
        sqlstring = sqlstring & t15 & " = @p8 where " & t17 & " = @p9"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10, t12, t14, t16, t18)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2890")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                     ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                     ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                      ByVal t14 As String, ByVal t15 As String, ByVal t16 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2,"
        sqlstring = sqlstring & t5 & " = @p3,"
        sqlstring = sqlstring & t7 & " = @p4,"
        sqlstring = sqlstring & t9 & " = @p5,"
        sqlstring = sqlstring & t11 & " = @p6,"
        sqlstring = sqlstring & t13 & " = @p7 where " & t15 & " = @p8"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10, t12, t14, t16)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A3032")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Public Sub update_record22(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                    ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                    ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2,"
        sqlstring = sqlstring & t5 & " = @p3,"
        sqlstring = sqlstring & t7 & " = @p4 where " & t9 & " = @p5"

        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2850")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record25(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                   ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
                   ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2,"
        sqlstring = sqlstring & t5 & " = @p3,"
        sqlstring = sqlstring & t7 & " = @p4,"
        sqlstring = sqlstring & t9 & " = @p5 where " & t11 & " = @p6"

        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10, t12)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2950")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record26(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
       ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String,
       ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2,"
        sqlstring = sqlstring & t5 & " = @p3,"
        sqlstring = sqlstring & t7 & " = @p4,"
        sqlstring = sqlstring & t9 & " = @p5 ," & t11 & " = @p6 where " & t13 & " = @p7"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6, t8, t10, t12, t14)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2952")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Two set pairs in t1..t4 and the key t5/t6. This is the same shape as update_record11 but
    ''' with the key last instead of first.
    ''' </summary>
    Public Sub update_record23(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                        ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @p1 ," & t3 & " = @p2 where " & t5 & " = @p3"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2849")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Key-first with one set pair: t1/t2 are the key column and value, and t3/t4 are the column
    ''' and its new value, so the parameters go in as t4 then t2.
    ''' </summary>
    Public Sub r_update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                        ByVal t4 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "update " & table_name & " set " & t3 & " = @p1 where " & t1 & " = @p2"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t4, t2)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - R1044")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row where all three column/value pairs match. Any number of rows, including
    ''' none, may be removed without an error.
    ''' </summary>
    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                          ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "delete from " & table_name & " where " & t1 & " = @p1 and " & t3 & " = @p2 and " & t5 & " = @p3 "

        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2, t4, t6)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2598")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row whose column t1 equals t2. A Nothing t2 is bound as an empty string, so it
    ''' matches empty strings, not NULLs.
    ''' </summary>
    Public Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "delete from " & table_name & " where " & t1 & " = @p1 "

        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t2)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4793")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Makes sure a currency row with csymbol = 1 exists by inserting a default one when the query
    ''' returns none; an existing row is never changed.
    ''' </summary>
    Public Sub fix_currency()
        Try

            strSQL1 = "select * from currency where csymbol =1"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' kk1 is -1 only for an empty result. The default row gets its name, then "1" twice,
            ' then six empty strings.
            If kk1 < 0 Then
                insert_record23("currency", "ليرة سورية", "1", "1", "", "", "", "", "", "")
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2602")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts nine values with no column list, so they fill the table's columns in their defined
    ''' order. A table that does not take exactly nine values makes the insert fail, and the message
    ''' box reports it.
    ''' </summary>
    Public Sub insert_record23(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String,
                      ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String = "insert into " & table_name & " values ( @p1,@p2,@p3,"
        sqlstring = sqlstring & "@p4,@p5,@p6,@p7,@p8,@p9)"
        Dim oCmd_ As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        add_parameters(oCmd_, t1, t2, t3, t4, t5, t6, t7, t8, t9)
        Try
            oCmd.Connection.Open()
            oCmd_.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2603")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For each row of the table named by HOME_PATH1(1) whose bkind and price equal POS_NUMBER1(5)
    ''' and POS_NUMBER1(6), taken in dedate order, finds the bill2 row with the same bill number and
    ''' passes the table name, that row's amo, "1" and the bill2 row's serial to update_record17.
    ''' </summary>
    Public Sub fix_zima()

        Try
            Dim strBill1 As String
            Dim vserial1 As Integer
            Dim vamo As Decimal

            Dim mtable1 As String = HOME_PATH1(1)
            Dim mmkind1 As String = POS_NUMBER1(5)
            Dim mprice1 As String = POS_NUMBER1(6)


            ' Only the table name is joined into the text; kind and price go through @p1 and @p2.
            strSQL13 = "select * from " & mtable1 & " where bkind = @p1 and " & "price = @p2 order by dedate"

            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            add_parameters(data_adapter13.SelectCommand, mmkind1, mprice1)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' amo is read into a Decimal, so a DBNull here throws and the outer Catch ends the
                ' whole loop.
                vamo = data_row13.Item("amo")
                ' The bill number goes through Modify_num before the lookup, so bill2.bnumber is
                ' matched against that result, not the raw value.
                strBill1 = Modify_num(data_row13.Item("bnumber"))
                strSQL1 = "select * from bill2 where bnumber = @p1 "
                ' data_adapter1, data_set1, kk1 and data_row1 are module-level and shared with
                ' fix_currency, and each pass overwrites them.
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                add_parameters(data_adapter1.SelectCommand, strBill1)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' A row with no matching bill2 row is skipped. When several bill2 rows match, only
                ' the last one returned, at index kk1, is used.
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    vserial1 = data_row1.Item("serial")
                    update_record17("bill2", vamo, "1", vserial1)
                End If
            Next
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2613")
        End Try

    End Sub

End Module
