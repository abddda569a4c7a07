' Creates fixed-layout SQL Server tables and runs single-statement INSERT and UPDATE commands,
' each opening its own connection from the shared CSUD connection string. In every routine, the
' shared oCmd field only carries that connection, and a local oCmd1 bound to it runs the SQL.
' Table and column names are joined into the SQL text, while data values go in as parameters, with
' Nothing replaced by an empty string. The Finally block closes the connection even after the
' Catch's Exit Sub. Two batch routines, r1_dibi and ddfd, load a whole table into a DataSet and
' issue one update per row through the helpers.
Partial Module Module3
  ''' <summary>
  ''' Creates table_name with an identity serial key, an int taa01, and taa02 through taa100 as
  ''' nullable varchar(1200). If the name already exists or the text is not valid SQL, CREATE fails
  ''' and the message box tagged A3182 is shown instead.
  ''' </summary>
  Public Sub insert_table231_2(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The command starts with empty text and shares the connection set on oCmd, so opening
        ' oCmd.Connection is what makes oCmd1 executable.
        Dim oCmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "create table " & table_name & "(" & "serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3182")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same 50-column layout as insert_table231_5: taa02, taa03, taa23 to taa33 and taa36 to taa40
    ''' are NOT NULL, and the other text columns are nullable. Any row inserted later must supply
    ''' non-null values for those columns.
    ''' </summary>
    Public Sub insert_table231_1(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' serial is IDENTITY(1,1), so SQL Server numbers rows 1, 2, 3 on its own, and INSERT
            ' statements must not supply that column.
            oCmd1.CommandText = "create table " & table_name & "(" & "serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3181")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
      ''' <summary>
      ''' Narrower variant: 59 text columns, taa02 to taa60, each varchar(300) and all nullable.
      ''' Text longer than 300 characters is rejected by SQL Server at insert time rather than
      ''' truncated.
      ''' </summary>
      Public Sub insert_table231_60_1(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "create table " & table_name & "(" & "serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (300),taa03 varchar (300),taa04 varchar (300),taa05 varchar (300),taa06 varchar (300),taa07 varchar (300),taa08 varchar (300),taa09 varchar (300),taa10 varchar (300),taa11 varchar (300),taa12 varchar (300),taa13 varchar (300),taa14 varchar (300),taa15 varchar (300),taa16 varchar (300),taa17 varchar (300),taa18 varchar (300),taa19 varchar (300),taa20 varchar (300),taa21 varchar (300),taa22 varchar (300),taa23 varchar (300),taa24 varchar (300),taa25 varchar (300),taa26 varchar (300),taa27 varchar (300),taa28 varchar (300),taa29 varchar (300),taa30 varchar (300),taa31 varchar (300),taa32 varchar (300),taa33 varchar (300),taa34 varchar (300),taa35 varchar (300),taa36 varchar (300),taa37 varchar (300),taa38 varchar (300),taa39 varchar (300),taa40 varchar (300),taa41 varchar (300),taa42 varchar (300),taa43 varchar (300),taa44 varchar (300),taa45 varchar (300),taa46 varchar (300),taa47 varchar (300),taa48 varchar (300),taa49 varchar (300),taa50 varchar (300),taa51 varchar (300),taa52 varchar (300),taa53 varchar (300),taa54 varchar (300),taa55 varchar (300),taa56 varchar (300),taa57 varchar (300),taa58 varchar (300),taa59 varchar (300),taa60 varchar (300))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4650")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' Runs exactly the same CREATE TABLE as insert_table231_1.
     ''' </summary>
     Public Sub insert_table231_5(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim oCmd1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "create table " & table_name & "(" & "serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, including a table that already exists, ends the sub without a message.
            ' The caller cannot tell whether the table was created.
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' Inserts one row of 15 text values into table_name. Without a column list, SQL Server
     ''' matches the values by position to the table's non-identity columns, so the table must have
     ''' exactly 15 of them, in this order.
     ''' </summary>
     Public Sub insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Only table_name is spliced into the text. The 15 values travel as @t1 to @t15
        ' parameters.
        Dim strSQL As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15)"
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' Collecting the arguments into an array lets one loop create all parameters. Position i
        ' holds argument t(i+1).
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        For i As Integer = 0 To values.Length - 1
            ' Parameter names are built from the index: i = 0 gives @t1 and i = 14 gives @t15. A
            ' Nothing argument is stored as an empty string, never as NULL, which also satisfies
            ' NOT NULL columns.
            oCmd1.Parameters.AddWithValue("@t" & CStr(i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3172")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets one column to one value on rows where another column equals a given value. t1 and t3
    ''' are column names placed into the SQL text, while t2 and t4 are bound as parameters.
    ''' </summary>
    Public Sub update_record31(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            ' For example, ("mklfa", "mklfa10", "abc", "serial", "7") gives "update mklfa set
            ' mklfa10 = @t2 where serial = @t4" with @t2 = "abc" and @t4 = "7". SQL Server
            ' converts "7" to int to compare it with an int serial column.
            Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
            oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
            ' Errors are caught here and shown with tag A3046, so a caller looping over rows keeps
            ' going after a failed update.
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3046")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
   ''' <summary>
   ''' Reads every row of table t1 and, based on its diskind and bill4 values, calls
   ''' update_record_bi for the row of bill that has the same serial. Each call passes a different
   ''' diskind value.
   ''' </summary>
   Public Sub r1_dibi(ByVal t1 As String)
        Try
            Dim diskind As String
            Dim bOK As Integer
            Dim kod As Integer
            ' The whole table is loaded into a disconnected DataSet first, so updates made during
            ' the loop do not change the rows being read.
            strSQL13 = "select * from " & t1
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index. An empty table gives -1, so the loop body never runs.
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk13

                data_row13 = data_set13.Tables(0).Rows(i)
                ' Reading serial, diskind or bill4 into Integer or String variables fails when the
                ' column holds DBNull. Control then jumps to the Catch, the A2678 message appears,
                ' and the remaining rows are skipped, while earlier updates stay in place.
                kod = data_row13("serial")
                diskind = data_row13("diskind")
                ' diskind is a String, so VB converts it to a number for this comparison. For
                ' example, "1" matches this branch and "0" matches the ElseIf. A text that is not
                ' numeric throws and ends the loop.
                If diskind = 1 Then
                    bOK = data_row13("bill4")
                    ' With diskind 1, bill4 decides the new diskind: bill4 = 0 passes 2 and bill4
                    ' = 1 passes 1. Any other bill4 value leaves the row without a call.
                    If bOK = 0 Then
                        update_record_bi("bill", "diskind", 2, "bill4", "", "serial", kod)
                    ElseIf bOK = 1 Then
                        update_record_bi("bill", "diskind", 1, "bill4", "", "serial", kod)
                    End If
                ElseIf diskind = 0 Then
                    update_record_bi("bill", "diskind", 0, "bill4", "", "serial", kod)
                End If

            Next

        Catch ex As Exception
            ' The message covers failures in the load, in the conversions and in update_record_bi.
            ' Rows already handled keep their changes.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2678")
        End Try
    End Sub

''' <summary>
''' Sets 27 columns in one UPDATE. Odd arguments t1 to t53 are column names and even arguments t2 to
''' t54 are their values. There is no WHERE clause, so the statement applies to every row of
''' table_name.
''' </summary>
Public Sub update_record122(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                                      ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                                      ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
                                      ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, _
                                      ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                                      ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                                      ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, _
                                      ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
                                      ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, _
                                      ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                                      ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, _
                                      ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, _
                                      ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                                      ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, _
                                      ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, _
                                      ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, _
                                      ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, _
                                      ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Each pair becomes "column = @tN". For example, t1 = "a" and t3 = "b" give "set a = @t2,
        ' b = @t4, ...". A duplicated column name makes SQL Server reject the whole statement.
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2, " & _
                               t3 & " = @t4 ," & _
                               t5 & " = @t6," & _
                                t7 & " = @t8," & _
                                t9 & " = @t10," & _
                                t11 & " = @t12," & _
                                t13 & " = @t14," & _
                                t15 & " = @t16," & _
                                t17 & " = @t18," & _
                                t19 & " = @t20," & _
                                t21 & " = @t22," & _
                                t23 & " = @t24," & _
                                t25 & " = @t26," & _
                                t27 & " = @t28," & _
                                t29 & " = @t30," & _
                                t31 & " = @t32," & _
                                t33 & " = @t34," & _
                                t35 & " = @t36," & _
                                t37 & " = @t38," & _
                                t39 & " = @t40," & _
                                t41 & " = @t42," & _
                                t43 & " = @t44," & _
                                t45 & " = @t46," & _
                                t47 & " = @t48," & _
                                t49 & " = @t50," & _
                                t51 & " = @t52," & _
                                t53 & " = @t54"

        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' Only the even-numbered arguments are values. Their array order must stay the same as the
        ' SET list so that each index lines up with its parameter name.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, _
                                  t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54}
        For i As Integer = 0 To values.Length - 1
            ' The name comes from the index as 2*i+2: i = 0 gives @t2, i = 1 gives @t4, and i = 26
            ' gives @t54, the last placeholder in the text.
            oCmd1.Parameters.AddWithValue("@t" & CStr(2 * i + 2), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - R1182")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same scheme as update_record122, widened to 75 column and value pairs (t1 to t150). It also
    ''' has no WHERE clause, so every row of table_name receives all 75 values.
    ''' </summary>
    Public Sub update_record28(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, _
                                      ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                                      ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
                                      ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, _
                                      ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                                      ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                                      ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, _
                                      ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
                                      ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, _
                                      ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                                      ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, _
                                      ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, _
                                      ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                                      ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, _
                                      ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, _
                                      ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, _
                                      ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, _
                                      ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, _
                                      ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, _
                                      ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                                      ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, _
                                      ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, _
                                      ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, _
                                      ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, _
                                      ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, _
                                      ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, _
                                      ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, _
                                      ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, _
                                      ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, _
                                      ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, _
                                      ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, _
                                      ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, _
                                      ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, _
                                      ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, _
                                      ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, _
                                      ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, _
                                      ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, _
                                      ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, _
                                      ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, _
                                      ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, _
                                      ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, _
                                      ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, _
                                      ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, _
                                      ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, _
                                      ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, _
                                      ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, _
                                      ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, _
                                      ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, _
                                      ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, _
                                      ByVal t148 As String, ByVal t149 As String, ByVal t150 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The SET list covers the pairs t1/@t2 through t149/@t150. Every column name must be a
        ' non-empty, existing column, or the whole UPDATE fails with the A3008 message.
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2, " & _
                               t3 & " = @t4 ," & _
                               t5 & " = @t6," & _
                                t7 & " = @t8," & _
                                t9 & " = @t10," & _
                                t11 & " = @t12," & _
                                t13 & " = @t14," & _
                                t15 & " = @t16," & _
                                t17 & " = @t18," & _
                                t19 & " = @t20," & _
                                t21 & " = @t22," & _
                                t23 & " = @t24," & _
                                t25 & " = @t26," & _
                                t27 & " = @t28," & _
                                t29 & " = @t30," & _
                                t31 & " = @t32," & _
                                t33 & " = @t34," & _
                                t35 & " = @t36," & _
                                t37 & " = @t38," & _
                                t39 & " = @t40," & _
                                t41 & " = @t42," & _
                                t43 & " = @t44," & _
                                t45 & " = @t46," & _
                                t47 & " = @t48," & _
                                t49 & " = @t50," & _
                                t51 & " = @t52," & _
                                t53 & " = @t54," & _
                                t55 & " = @t56," & _
                                t57 & " = @t58," & _
                                t59 & " = @t60," & _
                                t61 & " = @t62," & _
                                t63 & " = @t64," & _
                                t65 & " = @t66," & _
                                t67 & " = @t68," & _
                                t69 & " = @t70," & _
                                t71 & " = @t72," & _
                                t73 & " = @t74," & _
                                t75 & " = @t76," & _
                                t77 & " = @t78," & _
                                t79 & " = @t80," & _
                                t81 & " = @t82," & _
                                t83 & " = @t84," & _
                                t85 & " = @t86," & _
                                t87 & " = @t88," & _
                                t89 & " = @t90," & _
                                t91 & " = @t92," & _
                                t93 & " = @t94," & _
                                t95 & " = @t96," & _
                                t97 & " = @t98," & _
                                t99 & " = @t100," & _
                                t101 & " = @t102," & _
                                t103 & " = @t104," & _
                                t105 & " = @t106," & _
                                t107 & " = @t108," & _
                                t109 & " = @t110," & _
                                t111 & " = @t112," & _
                                t113 & " = @t114," & _
                                t115 & " = @t116," & _
                                t117 & " = @t118," & _
                                t119 & " = @t120," & _
                                t121 & " = @t122," & _
                                t123 & " = @t124," & _
                                t125 & " = @t126," & _
                                t127 & " = @t128," & _
                                t129 & " = @t130," & _
                                t131 & " = @t132," & _
                                t133 & " = @t134," & _
                                t135 & " = @t136," & _
                                t137 & " = @t138," & _
                                t139 & " = @t140," & _
                                t141 & " = @t142," & _
                                t143 & " = @t144," & _
                                t145 & " = @t146," & _
                                t147 & " = @t148," & _
                                t149 & " = @t150"
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' The 75 even-numbered arguments, in SET-list order. Index i corresponds to argument
        ' t(2*i+2).
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, _
                                  t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, _
                                  t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, _
                                  t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120, _
                                  t122, t124, t126, t128, t130, t132, t134, t136, t138, t140, t142, t144, t146, t148, t150}
        For i As Integer = 0 To values.Length - 1
            ' For example, i = 49 gives @t100 for t100, and i = 74 gives @t150. The names must
            ' match the placeholders exactly, or SQL Server reports an undeclared variable.
            oCmd1.Parameters.AddWithValue("@t" & CStr(2 * i + 2), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3008")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' For each row of mklfa, fills mklfa10, mklfa11 and mklfa12 from other columns of the same
     ''' row, matched by serial. Each of the three updates is a separate call to update_record31
     ''' with its own connection.
     ''' </summary>
     Public Sub ddfd()
        Try
            ' Sorting by mklfa1 only sets the processing order. Each update targets its row by
            ' serial, so the order does not change the result.
            strSQL1 = "select * from mklfa order by mklfa1"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim kod As Integer
            Dim t As String
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                kod = data_row1("serial")
                ' The row values are Objects passed to String parameters, and kod is converted to
                ' text. A DBNull in mklfa2 or mklfa9 fails that conversion, which ends the loop
                ' through the A3162 Catch.
                update_record31("mklfa", "mklfa10", data_row1("mklfa2"), "serial", kod)
                update_record31("mklfa", "mklfa11", data_row1("mklfa9"), "serial", kod)
                ' The composed text is built from the row as it was loaded, not from the values
                ' just written, because the DataSet is not refreshed.
                t = data_row1("mklfa2") & " " & data_row1("mklfa2") & " " & data_row1("mklfa1")
                update_record31("mklfa", "mklfa12", t, "serial", kod)
            Next
        Catch ex As Exception
            ' update_record31 catches its own SQL errors. This handler sees only the load and
            ' conversion failures, and earlier rows keep their updates.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3162")
        End Try
    End Sub
End Module
