' Copies every employee row from the database behind the connection string CSSD into the one
' behind CSUD, and offers generic positional inserts for 78, 128, 136 and 170 string values.
' dali_emplo fills a DataSet from "select * from employee" and calls delet_record1("employee")
' only when at least one row came back. It then hands each row's 136 column values to
' insert_record6, one row at a time. Every insert helper builds "insert into <table> values
' (@p1,...,@pN)", binds one parameter per value, opens a new connection, executes, and closes the
' connection in Finally. They show any exception in a message box instead of raising it, and each
' reassigns the shared oCmd field, whose Connection is the only part used.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter for the employee read in dali_emplo; it keeps the last adapter after the method
    ''' returns.
    ''' </summary>
    Dim data_adapter19 As SqlDataAdapter
    ''' <summary>
    ''' Holds the whole employee table read by dali_emplo; Tables(0) is the only table used.
    ''' </summary>
    Dim data_set19 As DataSet
    ''' <summary>
    ''' Row of data_set19 that is being copied at the moment; after the loop it still refers to the
    ''' last row.
    ''' </summary>
    Dim data_row19 As DataRow
    ''' <summary>
    ''' SQL text of the employee read; it is reassigned on each dali_emplo call.
    ''' </summary>
    Dim strSQL19 As String
    ''' <summary>
    ''' Index of the last row read, that is Rows.Count - 1; it is -1 when the table is empty, which
    ''' is why later checks use "&gt;= 0" and not "&gt; 0".
    ''' </summary>
    Dim kk19 As Integer


    ''' <summary>
    ''' Inserts one row of exactly 128 values into table_name, matched to the table's columns by
    ''' position because the SQL names no columns. The table must therefore have 128 columns in that
    ''' order, or the server rejects the statement and the message box shows the error. The caller
    ''' gets no result or exception to tell success from failure.
    ''' </summary>
    Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                        ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                        ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                        ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                        ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                        ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                        ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                        ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
                        ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                        ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
                        ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                    ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String,
                    ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String)
        ' Replaces the shared oCmd with a new command, so any earlier reference held in that field
        ' is dropped. Only its Connection is used below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oSqlCommand As SqlCommand
        Dim s As String
        ' Gathers the 128 parameters into an array so the placeholder names and their values can
        ' be built in one loop, with no hand-written list.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                  t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                  t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                                  t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                                  t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
                                  t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                                  t121, t122, t123, t124, t125, t126, t127, t128}
        ' An upper bound of values.Length - 1 gives exactly one name per value, 128 here, indexed
        ' 0 to 127.
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            ' Builds 1-based names: k = 0 gives "@p1" and k = 127 gives "@p128", so the names
            ' match t1..t128 in order.
            names(k) = "@p" & (k + 1)
        Next
        ' Only the values are parameters; table_name is pasted into the text as it is and must be
        ' a valid table identifier. With 3 values the text would read "insert into T values (
        ' @p1,@p2,@p3)".
        s = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ' The insert command shares oCmd's connection, so opening and closing oCmd.Connection
        ' below governs this command.
        oSqlCommand = New SqlCommand(s, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string, so the column receives "" and never
            ' NULL, and the server's conversion of "" to that column's type applies. AddWithValue
            ' with a String types each parameter as text.
            oSqlCommand.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next

        ' Try to insert the record into SQL.
        Try
            ' Open the SQL database.
            oCmd.Connection.Open()

            ' Insert the record into the SQL database.
            oSqlCommand.ExecuteNonQuery()

        Catch caught As Exception
            ' Display any error that occurs.
            MsgBox(caught.Message, vbExclamation + vbOKOnly, "DorroRio - A1572")

        Finally
            ' Close the connection.
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Same positional insert as insert_record2, but with exactly 78 values, so the target table
    ''' must have 78 columns in this order. Errors are shown with their own caption and are not
    ''' passed to the caller.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                      ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                      ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                      ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                      ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                      ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                      ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                      ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)
        ' Reassigns the shared oCmd and gives it a new connection built from CSUD; every call
        ' therefore uses a separate connection object.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oSqlCommand As SqlCommand
        Dim s As String
        ' Places t1..t78 in order; an array index i corresponds to parameter "@p" & (i + 1).
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                  t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                  t71, t72, t73, t74, t75, t76, t77, t78}
        ' Sized to 78 names, one for each value in the array above.
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            ' Gives "@p1" through "@p78" in the same order as values, so parameter k + 1 carries
            ' tk + 1.
            names(k) = "@p" & (k + 1)
        Next
        ' The column count is implied by the number of placeholders, which is 78. A table with a
        ' different column count fails at execution, inside the Try below.
        s = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ' Command construction and parameter binding happen before the Try, so an exception here
        ' would reach the caller instead of the message box.
        oSqlCommand = New SqlCommand(s, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' Nothing turns into an empty string here too, so no DBNull is ever bound.
            oSqlCommand.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next

        ' Try to insert the record into SQL.
        Try
            ' Open the SQL database.
            oCmd.Connection.Open()

            ' Insert the record into the SQL database.
            oSqlCommand.ExecuteNonQuery()

        Catch caught As Exception
            ' Display any error that occurs.
            MsgBox(caught.Message, vbExclamation + vbOKOnly, "DorroRio - A4585")

        Finally
            ' Close the connection.
            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Positional insert of exactly 170 values into table_name, built the same way as
    ''' insert_record2. Failures show a message box and the method returns normally.
    ''' </summary>
    Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                      ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                      ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                      ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                      ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                      ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                      ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                      ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
                      ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                      ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
                      ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                      ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String,
                      ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String,
                      ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String,
                      ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String,
                      ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String,
                      ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String)
        ' Reassigns the shared oCmd; its Connection built from CSUD is the one the insert command
        ' below runs on.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oSqlCommand As SqlCommand
        Dim s As String
        ' Collects t1..t170 so the placeholder names and their values stay aligned by array index.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                  t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                  t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                                  t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                                  t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
                                  t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                                  t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
                                  t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
                                  t141, t142, t143, t144, t145, t146, t147, t148, t149, t150,
                                  t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
                                  t161, t162, t163, t164, t165, t166, t167, t168, t169, t170}
        ' 170 names, with indexes 0 to 169.
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            ' Index 169 becomes "@p170", the last placeholder.
            names(k) = "@p" & (k + 1)
        Next
        ' The statement lists 170 placeholders and no column names, so values fill the table's
        ' columns from first to last.
        s = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ' Built outside the Try, like the other 128 and 78 value helpers.
        oSqlCommand = New SqlCommand(s, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' Every value is bound as a string, and Nothing is sent as "", so typed columns depend
            ' on the server converting the text.
            oSqlCommand.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next

        ' Try to insert the record into SQL.
        Try
            ' Open the SQL database.
            oCmd.Connection.Open()

            ' Insert the record into the SQL database.
            oSqlCommand.ExecuteNonQuery()

        Catch caught As Exception
            ' Display any error that occurs.
            MsgBox(caught.Message, vbExclamation + vbOKOnly, "DorroRio - A5399")

        Finally
            ' Close the connection.
            oCmd.Connection.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Copies the employee table from the CSSD database into the CSUD database. It reads all rows
    ''' and calls delet_record1("employee") first, but only if the read returned at least one row,
    ''' so an empty source leaves the target untouched. It then inserts each row through
    ''' insert_record6. The outer Try catches read failures and column lookup failures.
    ''' insert_record6 handles its own insert failures, so one bad row shows a message and the loop
    ''' goes on to the next row.
    ''' </summary>
    Sub dali_emplo()

        Try
            ' Reads every column of every row; the named lookups below depend on the result having
            ' those column names.
            strSQL19 = "select * from employee"
            ' The read uses CSSD while the inserts use CSUD, so data moves from one connection
            ' string to the other.
            data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSSD)
            data_set19 = New DataSet
            ' Fill opens and closes the adapter's connection itself, so nothing here needs to open
            ' it.
            data_adapter19.Fill(data_set19)
            ' With 3 rows, kk19 = 2 and the loop runs for i5 = 0, 1, 2. With 0 rows, kk19 = -1 and
            ' both checks below skip.
            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then

                ' Called once before any insert and only when rows were read, so the order is this
                ' call first and then all inserts. If the read throws, neither step runs.
                delet_record1("employee")
            End If
            ' Same test as above, kept separate, so the insert loop runs only for a non-empty
            ' read.
            If kk19 >= 0 Then
                For i5 = 0 To kk19
                    ' Rows are copied in DataSet order, one insert call and one connection per
                    ' row.
                    data_row19 = data_set19.Tables(0).Rows(i5)

                    ' Passes 136 values in the order the target table's columns must have: 23
                    ' named fields from enumber to payment are trimmed, while agent, a_percent,
                    ' pro and taa01..taa110 (113 values) are sent untrimmed. A DBNull field's
                    ' ToString gives "", so source NULLs arrive as empty strings. A missing column
                    ' name throws, which the outer Catch reports, and that stops the loop with
                    ' earlier rows already inserted.
                    insert_record6("employee", data_row19("enumber").ToString.Trim, data_row19("ename").ToString.Trim, data_row19("eprime").ToString.Trim, data_row19("ecom").ToString.Trim, data_row19("fraction").ToString.Trim, data_row19("flength").ToString.Trim, data_row19("chek").ToString.Trim, data_row19("father").ToString.Trim, data_row19("mother").ToString.Trim, data_row19("bplace").ToString.Trim, data_row19("bdate").ToString.Trim, data_row19("idn").ToString.Trim, data_row19("nan").ToString.Trim, data_row19("study").ToString.Trim, data_row19("eaddress").ToString.Trim, data_row19("phon1").ToString.Trim, data_row19("phon2").ToString.Trim, data_row19("mob1").ToString.Trim, data_row19("mserver").ToString.Trim, data_row19("pacount").ToString.Trim, data_row19("sacount").ToString.Trim, data_row19("hdate").ToString.Trim, data_row19("payment").ToString.Trim, data_row19("agent").ToString, data_row19("a_percent").ToString, data_row19("pro").ToString, data_row19("taa01").ToString, data_row19("taa02").ToString, data_row19("taa03").ToString, data_row19("taa04").ToString, data_row19("taa05").ToString, data_row19("taa06").ToString, data_row19("taa07").ToString, data_row19("taa08").ToString, data_row19("taa09").ToString, data_row19("taa10").ToString, data_row19("taa11").ToString, data_row19("taa12").ToString, data_row19("taa13").ToString, data_row19("taa14").ToString, data_row19("taa15").ToString, data_row19("taa16").ToString, data_row19("taa17").ToString, data_row19("taa18").ToString, data_row19("taa19").ToString, data_row19("taa20").ToString, data_row19("taa21").ToString, data_row19("taa22").ToString, data_row19("taa23").ToString, data_row19("taa24").ToString, data_row19("taa25").ToString, data_row19("taa26").ToString, data_row19("taa27").ToString, data_row19("taa28").ToString, data_row19("taa29").ToString, data_row19("taa30").ToString, data_row19("taa31").ToString, data_row19("taa32").ToString, data_row19("taa33").ToString, data_row19("taa34").ToString, data_row19("taa35").ToString, data_row19("taa36").ToString, data_row19("taa37").ToString, data_row19("taa38").ToString, data_row19("taa39").ToString, data_row19("taa40").ToString, data_row19("taa41").ToString, data_row19("taa42").ToString, data_row19("taa43").ToString, data_row19("taa44").ToString, data_row19("taa45").ToString, data_row19("taa46").ToString, data_row19("taa47").ToString, data_row19("taa48").ToString, data_row19("taa49").ToString, data_row19("taa50").ToString, data_row19("taa51").ToString, data_row19("taa52").ToString, data_row19("taa53").ToString, data_row19("taa54").ToString, data_row19("taa55").ToString, data_row19("taa56").ToString, data_row19("taa57").ToString, data_row19("taa58").ToString, data_row19("taa59").ToString, data_row19("taa60").ToString, data_row19("taa61").ToString, data_row19("taa62").ToString, data_row19("taa63").ToString, data_row19("taa64").ToString, data_row19("taa65").ToString, data_row19("taa66").ToString, data_row19("taa67").ToString, data_row19("taa68").ToString, data_row19("taa69").ToString, data_row19("taa70").ToString, data_row19("taa71").ToString, data_row19("taa72").ToString, data_row19("taa73").ToString, data_row19("taa74").ToString, data_row19("taa75").ToString, data_row19("taa76").ToString, data_row19("taa77").ToString, data_row19("taa78").ToString, data_row19("taa79").ToString, data_row19("taa80").ToString, data_row19("taa81").ToString, data_row19("taa82").ToString, data_row19("taa83").ToString, data_row19("taa84").ToString, data_row19("taa85").ToString, data_row19("taa86").ToString, data_row19("taa87").ToString, data_row19("taa88").ToString, data_row19("taa89").ToString, data_row19("taa90").ToString, data_row19("taa91").ToString, data_row19("taa92").ToString, data_row19("taa93").ToString, data_row19("taa94").ToString, data_row19("taa95").ToString, data_row19("taa96").ToString, data_row19("taa97").ToString, data_row19("taa98").ToString, data_row19("taa99").ToString, data_row19("taa100").ToString, data_row19("taa101").ToString, data_row19("taa102").ToString, data_row19("taa103").ToString, data_row19("taa104").ToString, data_row19("taa105").ToString, data_row19("taa106").ToString, data_row19("taa107").ToString, data_row19("taa108").ToString, data_row19("taa109").ToString, data_row19("taa110").ToString)

                Next
            End If

        Catch ex As Exception
            ' Reports a read failure or a failed column lookup; rows inserted before the failure
            ' are not undone.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A1569")

        End Try

    End Sub

    ''' <summary>
    ''' Positional insert of exactly 136 values, matching the row layout that dali_emplo sends.
    ''' Unlike the other helpers, it builds the array, names, SQL text and parameters inside the
    ''' Try, so a failure at any of those steps also reaches the message box. The connection is
    ''' still closed in Finally.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                   ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                   ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String,
                   ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                   ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String,
                   ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                   ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                   ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
                   ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                   ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
                   ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String,
                   ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String,
                   ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String,
                      ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String)
        ' Declared before the Try so it is in scope for the whole method.
        Dim oSqlCommand As SqlCommand
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Created with empty text and bound to oCmd's new connection; the real statement is
        ' assigned after the names exist.
        oSqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            ' t1..t136, where index i corresponds to "@p" & (i + 1).
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                      t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                      t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                      t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                      t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                      t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                      t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                      t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                      t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
                                      t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
                                      t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
                                      t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
                                      t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
                                      t131, t132, t133, t134, t135, t136}
            ' 136 names, one for each value.
            Dim names(values.Length - 1) As String
            For k As Integer = 0 To values.Length - 1
                names(k) = "@p" & (k + 1)
            Next
            ' Here the text is set on an existing command rather than passed to its constructor;
            ' the table name is concatenated and the 136 values are placeholders.
            oSqlCommand.CommandText = "insert into " & table_name & " values( " & String.Join(",", names) & ")"
            For k As Integer = 0 To values.Length - 1
                ' Nothing is bound as "", which agrees with dali_emplo, since its ToString calls
                ' never produce Nothing.
                oSqlCommand.Parameters.AddWithValue(names(k), If(values(k), ""))
            Next
            ' The connection is opened only after the command is fully built, so a build failure
            ' never leaves an open connection.
            oCmd.Connection.Open()
            ' Runs the single-row insert; its affected-row count is ignored.
            oSqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            ' Shows the error and returns normally, which is why dali_emplo keeps looping after a
            ' failed row.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A1558")
        Finally

            ' Runs whether or not Open succeeded; closing a SqlConnection that was never opened
            ' raises no error.
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
