' Inserts and updates rows in SQL Server tables for this form, and adds a missing mklfa entry when
' the name chosen in ComboBox19 or ComboBox20 is not found. Every insert method builds a new
' SqlConnection from CSUD, stores its command in the form-level oCmd, binds each value as a
' positional @pN parameter and closes the connection in Finally. Update_record9 builds no
' connection of its own and reuses oCmd.Connection, so oCmd must already have been set, for
' example by one of the insert methods. Mklfa looks the name up, inserts it with the next number
' through Insert_record101 when it is absent, then reloads both combo boxes. Database errors
' inside each Try are shown in a message box and not rethrown, so callers carry on either way.
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Public Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        ' Only t2, t4 and t6 travel as parameters, while table_name, t1, t3 and t5 become part of
        ' the SQL text. They must therefore be valid table and column names as written.
        str_sql = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2 where " & t5 & " = @v3"
        ' No new connection is made here, so oCmd and its Connection must be set before this call.
        ' This line is outside the Try, so a failure here is not caught by it.
        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        ' A Nothing value is sent as an empty string, not as a missing parameter.
        Ocmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        Ocmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        Ocmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            ' The connection is opened only for this one statement and closed again in Finally.
            oCmd.Connection.Open()
            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' The text after the dash differs in each method, which shows in the message which
            ' routine failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2588")
        Finally
            ' This runs after success and after failure alike. Closing a connection that never
            ' opened does nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Lode_inv is set before Process3_Exited is called, and the sender and event arguments of
        ' this control are passed on unchanged.
        Lode_inv = "L"
        Process3_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Takes the table name plus 33 values, inserted in argument order. The statement has no column
    ''' list, so the count and order must match the table's columns exactly. Otherwise the server
    ''' rejects it and the message box is shown.
    ''' </summary>
    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        ' A new command and connection replace oCmd on every call. This is the connection
        ' Update_record9 later reuses.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim names(vals.Length - 1) As String
        ' Builds the placeholder names @p1 to @p33, one for each value and in the same order.
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        ' With three values this gives "insert into T values ( @p1,@p2,@p3)". Here it gives the
        ' same shape with 33 placeholders.
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            ' Every value is bound as text, with Nothing turned into an empty string. The server
            ' converts each value to its column type, and a value that fails conversion fails the
            ' whole insert.
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2558")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as Insert_record1, but with 26 values, so the target table must have
    ''' exactly 26 columns in this order.
    ''' </summary>
    Public Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed insert is only reported here, and the caller is not told whether the row
            ' was written.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as Insert_record1, but with 34 values, one more than Insert_record1.
    ''' </summary>
    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        ' The statement grows with the value count, here to 74 placeholders.
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Insert_record170(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            ' All 215 parameters are added before the connection opens, so a failure while binding
            ' happens before any database work.
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the name chosen in the combo box for the current close_lan to mklfa when no active row
    ''' has it yet, giving it the next number, then reloads both combo boxes.
    ''' </summary>
    Sub Mklfa()
        Dim Lo_v1, No_v1, No_v2 As String
        Try
            If close_lan = "1" Or close_lan = "3" Then
                ' When close_lan is "1" or "3", the name comes from ComboBox19, and when it is
                ' "2", from ComboBox20.
                Lo_v1 = (ComboBox19.Text.Trim)
            ElseIf close_lan = "2" Then
                Lo_v1 = (ComboBox20.Text.Trim)
            End If
            ' For any other close_lan, Lo_v1 stays Nothing, and VB treats Nothing as equal to ""
            ' here. Those calls therefore leave as well.
            If Lo_v1 = "" Then Exit Sub
            If close_lan = "1" Or close_lan = "3" Then
                ' The lookup column follows the same close_lan split, mklfa2 for "1" or "3" and
                ' mklfa10 for "2", and only rows with mklfa8 = 1 count.
                query20 = "select * from mklfa where mklfa2 = @name and mklfa8 =1"
            ElseIf close_lan = "2" Then
                query20 = "select * from mklfa where mklfa10 = @name and mklfa8 =1"
            End If
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            ' The name goes in as a parameter, so quotes or other symbols in it need no escaping.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@name", Lo_v1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            ' If the name is already present, nothing is done and the combo boxes stay as they
            ' are.
            If kk20 >= 0 Then
            Else
                ' The last row in order of mklfa4's length, then mklfa4, supplies the previous
                ' code, so "1000" sorts after "999".
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows.Item(kk1)
                    ' The next number is one more than mklfa1 of that last row. For example, if
                    ' that row holds 41, No_v1 becomes "42".
                    No_v1 = (data_row1.Item("mklfa1") + 1)
                Else
                    ' An empty set of rows starts the numbering at 1.
                    No_v1 = "1"
                End If
                ' No_v1 is a string, and VB converts it to a number for these comparisons. For
                ' example, "7" becomes "007", "42" becomes "042", and "123" or "1000" stays as
                ' it is.
                If No_v1 <= 9 Then
                    No_v2 = "00" & No_v1
                ElseIf No_v1 <= 99 Then
                    No_v2 = "0" & No_v1
                Else
                    No_v2 = No_v1
                End If
                ' Continuing the example with the name "Red", the 20 values start with 42, "Red",
                ' 1, "042", 0. The text "42 Red Red" is the twelfth value. Lo_v1 fills both the
                ' second and the tenth value, and the remaining slots are 1 or empty strings.
                ' No_v1 converts implicitly to the Integer that t1 expects.
                Insert_record101("mklfa", No_v1, Lo_v1, 1, No_v2, 0, "", 1, 1, "", Lo_v1, "", No_v1 & " " & Lo_v1 & " " & Lo_v1, "", "", "", "", "", "", "", "")
                ' Reloads every active row sorted by mklfa2, including the row just inserted.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' ComboBox19 and ComboBox20 are emptied before refilling so their entries are not duplicated.
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()
                ' kk20 is the last row index, so -1 skips the loop and leaves both lists empty.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows.Item(i)
                    ' The blank first entry is added only when at least one row exists. It goes in
                    ' ahead of the first name so that it sits at the top of each list.
                    If i = 0 Then ComboBox19.Items.Add("")
                    If i = 0 Then ComboBox20.Items.Add("")
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                    ' Both lists receive the same mklfa2 values in the same order.
                    ComboBox20.Items.Add(data_row20.Item("mklfa2"))
                Next
            End If
        Catch ex As Exception
            ' Errors from either query or from the reload end up here. An insert error has already
            ' been reported inside Insert_record101, and the reload still runs after it.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2441")
        End Try
    End Sub
    ''' <summary>
    ''' Takes the table name and 20 values, with the first and third as Integer. A caller passing
    ''' text that cannot convert to Integer fails before this method runs. Both numbers go back to
    ''' text through CStr, so all 20 are bound the same way, as in Insert_record1.
    ''' </summary>
    Sub Insert_record101(table_name As String, t1 As Integer, t2 As String, t3 As Integer, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like Insert_record101 with 6 values. t1 and t3 are Integer and are sent as text
    ''' through CStr, so the target table must have exactly 6 columns in this order.
    ''' </summary>
    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim str_sql As String
        Dim Ocmd1 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        Dim names(vals.Length - 1) As String
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & (k + 1)
        Next
        str_sql = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"

        Ocmd1 = New SqlClient.SqlCommand(str_sql, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            Ocmd1.Parameters.AddWithValue(names(k), If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()

            Ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' As in the other insert methods, a failure is only reported in the message box. The
            ' connection is still closed in Finally.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
