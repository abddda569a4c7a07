' Part of a form class that writes column values to a single database row and offers a live
' account search in a text box. Each update method puts a new connection into the form's oCmd
' field and creates a second command, cmd, on that connection. BuildSetClause turns alternating
' name and value strings into "name = @vN" text, adding one parameter per pair to cmd. The method
' then appends a WHERE on a key column bound as @key, opens the connection, executes cmd and
' closes the connection in Finally, showing any error in a message box. The TextBox9 handlers
' query treetable as the text changes while nfff is 0, list the matching acom values in ListBox13,
' and react to Enter and Escape.
Imports System.Collections.Generic
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets 88 columns. t1..t176 alternate column name and value (t1 = t2, t3 = t4, ...). tt1 names
    ''' the key column and tt2 holds its value. table_name and tt1 are inserted as text, so they
    ''' must be valid SQL identifiers.
    ''' </summary>
    Public Sub Update_record14(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String)
        ' Every call makes a new connection and keeps it in oCmd; cmd below shares that
        ' connection.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        ' cmd is the command that actually runs. oCmd only carries the connection, so opening and
        ' closing oCmd.Connection is what makes cmd usable and then finishes with it.
        Dim cmd As SqlCommand
        ' The empty command text is a placeholder. The real text is assigned only after the SET
        ' and WHERE parts are both built and every parameter they name has been added.
        cmd = New SqlCommand(String.Empty, oCmd.Connection)
        ' cmd is new and has no parameters yet, so the values are bound as @v0..@v87.
        Dim strsql As String = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176)
        ' tt1 goes into the text as written, like table_name, while the key value travels as a
        ' parameter. With table "acc", tt1 "id" and first pairs ("name","Ann"), ("city","Rome"),
        ' the text reads "update acc set name = @v0, city = @v1, ... where id = @key".
        strsql = strsql & " where " & tt1 & " = @key"
        ' Nothing becomes an empty string, so a missing key matches rows whose key is '' and never
        ' rows whose key is NULL.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' Assigning the text only now keeps it in step with the parameter collection: the 88 @v
        ' parameters and @key all exist on cmd before it can run.
        cmd.CommandText = strsql
        Try
            ' Open sits inside the Try, so an unreachable server or a bad connection string in
            ' CSUD is reported by the same message box as a failing statement.
            oCmd.Connection.Open()
            ' A key that matches no row updates nothing and raises no error.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            ' The exception is shown and not rethrown, so the caller carries on without knowing
            ' the update failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4160")
        Finally
            ' This runs even when Open failed; closing a connection that never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' Same contract as Update_record14, with t1..t98 giving 49 column/value pairs.
     ''' </summary>
     Public Sub Update_record16(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String)

        ' oCmd is overwritten on every call, so after any of these methods returns, the field
        ' refers to the connection that call used, which Finally has already closed.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Dim strsql As String = "update " & table_name & " set " & t1 & " = '" & t2 & "', " & t3 & " = '" & t4 & "' ," & t5 & " = '" & t6 & "'," & t7 & " = '" & t8 & "'," & t9 & " = '" & t10 & "'," & t11 & " = '" & t12 & "'," & t13 & " = '" & t14 & "'," & t15 & " = '" & t16 & "'," & t17 & " = '" & t18 & "'," & t19 & " = '" & t20 & "'," & t21 & " = '" & t22 & "'," & t23 & " = '" & t24 & "'," & t25 & " = '" & t26 & "'," & t27 & " = '" & t28 & "'," & t29 & " = '" & t30 & "'," & t31 & " = '" & t32 & "'," & t33 & " = '" & t34 & "'," & t35 & " = '" & t36 & "',"
        strsql = strsql & t37 & " = '" & t38 & "',"
        strsql = strsql & t39 & " = '" & t40 & "',"
        strsql = strsql & t41 & " = '" & t42 & "',"
        strsql = strsql & t43 & " = '" & t44 & "',"
        strsql = strsql & t45 & " = '" & t46 & "',"
        strsql = strsql & t47 & " = '" & t48 & "',"
        strsql = strsql & t49 & " = '" & t50 & "',"
        strsql = strsql & t51 & " = '" & t52 & "',"
        strsql = strsql & t53 & " = '" & t54 & "',"
        strsql = strsql & t55 & " = '" & t56 & "',"
        strsql = strsql & t57 & " = '" & t58 & "',"
        strsql = strsql & t59 & " = '" & t60 & "',"
        strsql = strsql & t61 & " = '" & t62 & "',"
        strsql = strsql & t63 & " = '" & t64 & "',"
        strsql = strsql & t65 & " = '" & t66 & "',"
        strsql = strsql & t67 & " = '" & t68 & "',"
        strsql = strsql & t69 & " = '" & t70 & "',"
        strsql = strsql & t71 & " = '" & t72 & "',"
        strsql = strsql & t73 & " = '" & t74 & "',"
        strsql = strsql & t75 & " = '" & t76 & "',"
        strsql = strsql & t77 & " = '" & t78 & "',"
        strsql = strsql & t79 & " = '" & t80 & "',"
        strsql = strsql & t81 & " = '" & t82 & "',"
        strsql = strsql & t83 & " = '" & t84 & "',"
        strsql = strsql & t85 & " = '" & t86 & "',"
        strsql = strsql & t87 & " = '" & t88 & "',"
        strsql = strsql & t89 & " = '" & t90 & "',"
        strsql = strsql & t91 & " = '" & t92 & "',"
        strsql = strsql & t93 & " = '" & t94 & "',"
        strsql = strsql & t95 & " = '" & t96 & "',"
        strsql = strsql & t97 & " = '" & t98 & "'"

        strsql = strsql & " where " & tt1 & " = '" & tt2 & "'"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(strsql, oCmd.Connection)
        cmd.CommandText = String.Empty
        ' Emptying the collection makes BuildSetClause number the values from @v0.
        cmd.Parameters.Clear()
        ' t1 pairs with t2, t3 with t4 and so on, so the 98 strings give 49 assignments. Each
        ' value is sent as text, so a numeric or date column depends on the server converting it,
        ' and a value it cannot convert fails the whole statement into the Catch below.
        strsql = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98)
        ' With tt1 "code", the finished text ends "..., <col49> = @v48 where code = @key". If
        ' several rows share that key value, all of them receive the same 49 values.
        strsql = strsql & " where " & tt1 & " = @key"
        ' @key is added after BuildSetClause has numbered the values, and its name sits outside
        ' the @v series, so it cannot clash with them.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' The statement sent binds the values as @v0..@v48 and the key as @key.
        cmd.CommandText = strsql
        Try
            oCmd.Connection.Open()
            ' ExecuteNonQuery returns the number of rows changed, but the count is not kept, so
            ' the caller cannot tell an update of zero rows from an update of one.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            ' This caption code is the same one Update_record14 uses, so a message with it may
            ' come from either method.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4160")
        Finally
            ' The connection is closed on both the success and the error path, and oCmd keeps
            ' referring to the closed connection until the next call replaces it.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as Update_record14, with t1..t100 giving 50 pairs. Failures show their own
    ''' caption code.
    ''' </summary>
    Public Sub Update_record21(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)

        ' Every update starts with its own new connection, so two calls never share an open
        ' connection through oCmd.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Dim strsql As String = "update " & table_name & " set " & t1 & " = '" & t2 & "', " & t3 & " = '" & t4 & "' ," & t5 & " = '" & t6 & "'," & t7 & " = '" & t8 & "'," & t9 & " = '" & t10 & "'," & t11 & " = '" & t12 & "'," & t13 & " = '" & t14 & "'," & t15 & " = '" & t16 & "'," & t17 & " = '" & t18 & "'," & t19 & " = '" & t20 & "'," & t21 & " = '" & t22 & "'," & t23 & " = '" & t24 & "'," & t25 & " = '" & t26 & "'," & t27 & " = '" & t28 & "'," & t29 & " = '" & t30 & "'," & t31 & " = '" & t32 & "'," & t33 & " = '" & t34 & "'," & t35 & " = '" & t36 & "',"
        strsql = strsql & t37 & " = '" & t38 & "',"
        strsql = strsql & t39 & " = '" & t40 & "',"
        strsql = strsql & t41 & " = '" & t42 & "',"
        strsql = strsql & t43 & " = '" & t44 & "',"
        strsql = strsql & t45 & " = '" & t46 & "',"
        strsql = strsql & t47 & " = '" & t48 & "',"
        strsql = strsql & t49 & " = '" & t50 & "',"
        strsql = strsql & t51 & " = '" & t52 & "',"
        strsql = strsql & t53 & " = '" & t54 & "',"
        strsql = strsql & t55 & " = '" & t56 & "',"
        strsql = strsql & t57 & " = '" & t58 & "',"
        strsql = strsql & t59 & " = '" & t60 & "',"
        strsql = strsql & t61 & " = '" & t62 & "',"
        strsql = strsql & t63 & " = '" & t64 & "',"
        strsql = strsql & t65 & " = '" & t66 & "',"
        strsql = strsql & t67 & " = '" & t68 & "',"
        strsql = strsql & t69 & " = '" & t70 & "',"
        strsql = strsql & t71 & " = '" & t72 & "',"
        strsql = strsql & t73 & " = '" & t74 & "',"
        strsql = strsql & t75 & " = '" & t76 & "',"
        strsql = strsql & t77 & " = '" & t78 & "',"
        strsql = strsql & t79 & " = '" & t80 & "',"
        strsql = strsql & t81 & " = '" & t82 & "',"
        strsql = strsql & t83 & " = '" & t84 & "',"
        strsql = strsql & t85 & " = '" & t86 & "',"
        strsql = strsql & t87 & " = '" & t88 & "',"
        strsql = strsql & t89 & " = '" & t90 & "',"
        strsql = strsql & t91 & " = '" & t92 & "',"
        strsql = strsql & t93 & " = '" & t94 & "',"
        strsql = strsql & t95 & " = '" & t96 & "',"
        strsql = strsql & t97 & " = '" & t98 & "',"
        strsql = strsql & t99 & " = '" & t100 & "'"

        strsql = strsql & " where " & tt1 & " = '" & tt2 & "'"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(strsql, oCmd.Connection)
        cmd.CommandText = String.Empty
        cmd.Parameters.Clear()
        ' The 100 strings give 50 pairs, bound as @v0..@v49 because Parameters.Clear left cmd
        ' empty.
        strsql = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100)
        ' The key column name is pasted in while its value is bound, as in the other update
        ' methods.
        strsql = strsql & " where " & tt1 & " = @key"
        ' A missing key becomes '', so a call without a key updates only rows whose key column
        ' holds an empty string.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' The text is assigned only once @v0..@v49 and @key exist on cmd.
        cmd.CommandText = strsql
        Try
            oCmd.Connection.Open()
            ' The row count from this call is dropped, as in the other update methods.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A5003")
        Finally
            ' Closing runs whether or not Open or ExecuteNonQuery threw.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as Update_record14, with t1..t66 giving 33 pairs.
    ''' </summary>
    Public Sub Update_record13(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String)

        ' The connection is created here but not opened until inside the Try below.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Dim strsql As String = "update " & table_name & " set " & t1 & " = '" & t2 & "', " & t3 & " = '" & t4 & "' ," & t5 & " = '" & t6 & "'," & t7 & " = '" & t8 & "'," & t9 & " = '" & t10 & "'," & t11 & " = '" & t12 & "'," & t13 & " = '" & t14 & "'," & t15 & " = '" & t16 & "'," & t17 & " = '" & t18 & "'," & t19 & " = '" & t20 & "'," & t21 & " = '" & t22 & "'," & t23 & " = '" & t24 & "'," & t25 & " = '" & t26 & "'," & t27 & " = '" & t28 & "'," & t29 & " = '" & t30 & "'," & t31 & " = '" & t32 & "'," & t33 & " = '" & t34 & "'," & t35 & " = '" & t36 & "',"
        strsql = strsql & t37 & " = '" & t38 & "',"
        strsql = strsql & t39 & " = '" & t40 & "',"
        strsql = strsql & t41 & " = '" & t42 & "',"
        strsql = strsql & t43 & " = '" & t44 & "',"
        strsql = strsql & t45 & " = '" & t46 & "',"
        strsql = strsql & t47 & " = '" & t48 & "',"
        strsql = strsql & t49 & " = '" & t50 & "',"
        strsql = strsql & t51 & " = '" & t52 & "',"
        strsql = strsql & t53 & " = '" & t54 & "',"
        strsql = strsql & t55 & " = '" & t56 & "',"
        strsql = strsql & t57 & " = '" & t58 & "',"
        strsql = strsql & t59 & " = '" & t60 & "',"
        strsql = strsql & t61 & " = '" & t62 & "',"
        strsql = strsql & t63 & " = '" & t64 & "',"
        strsql = strsql & t65 & " = '" & t66 & "'"

        strsql = strsql & " where " & tt1 & " = '" & tt2 & "'"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(strsql, oCmd.Connection)
        cmd.CommandText = String.Empty
        cmd.Parameters.Clear()
        ' The 66 strings give 33 pairs, bound as @v0..@v32. With t65 "note" and t66 "x", the last
        ' assignment is "note = @v32" with @v32 holding "x".
        strsql = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66)
        ' WHERE is appended straight after the last SET assignment, so the finished text has no
        ' comma before it.
        strsql = strsql & " where " & tt1 & " = @key"
        ' The key value is compared as text against the tt1 column.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' The command text is assigned only after cmd holds all 34 parameters: 33 values plus the
        ' key.
        cmd.CommandText = strsql
        Try
            oCmd.Connection.Open()
            ' Nothing is returned to the caller, so success is known only because no message box
            ' appears.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            ' A4163 is this method's own caption code, which tells its failures apart from those
            ' of the other update methods.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4163")
        Finally
            ' The connection is closed even after a failed Open.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as Update_record14, with t1..t68 giving 34 pairs.
    ''' </summary>
    Public Sub Update_record10(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String)

        ' A fresh connection is put into oCmd here, replacing the one from any earlier call.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Dim strsql As String = "update " & table_name & " set " & t1 & " = '" & t2 & "' ," & t3 & " = '" & t4 & "'," & t5 & " = '" & t6 & "'," & t7 & " = '" & t8 & "'," & t9 & " = '" & t10 & "'," & t11 & " = '" & t12 & "'," & t13 & " = '" & t14 & "'," & t15 & " = '" & t16 & "'," & t17 & " = '" & t18 & "'," & t19 & " = '" & t20 & "'," & t21 & " = '" & t22 & "'," & t23 & " = '" & t24 & "'," & t25 & " = '" & t26 & "'," & t27 & " = '" & t28 & "',"
        strsql = strsql & t29 & " = '" & t30 & "',"
        strsql = strsql & t31 & " = '" & t32 & "',"
        strsql = strsql & t33 & " = '" & t34 & "',"
        strsql = strsql & t35 & " = '" & t36 & "',"
        strsql = strsql & t37 & " = '" & t38 & "',"
        strsql = strsql & t39 & " = '" & t40 & "',"
        strsql = strsql & t41 & " = '" & t42 & "',"
        strsql = strsql & t43 & " = '" & t44 & "',"
        strsql = strsql & t45 & " = '" & t46 & "',"
        strsql = strsql & t47 & " = '" & t48 & "',"
        strsql = strsql & t49 & " = '" & t50 & "',"
        strsql = strsql & t51 & " = '" & t52 & "',"
        strsql = strsql & t53 & " = '" & t54 & "',"
        strsql = strsql & t55 & " = '" & t56 & "',"
        strsql = strsql & t57 & " = '" & t58 & "',"
        strsql = strsql & t59 & " = '" & t60 & "',"
        strsql = strsql & t61 & " = '" & t62 & "',"
        strsql = strsql & t63 & " = '" & t64 & "',"
        strsql = strsql & t65 & " = '" & t66 & "',"
        strsql = strsql & t67 & " = '" & t68 & "'"

        strsql = strsql & " where " & tt1 & " = '" & tt2 & "'"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(strsql, oCmd.Connection)
        cmd.CommandText = String.Empty
        cmd.Parameters.Clear()
        ' The 68 strings give 34 pairs, bound as @v0..@v33.
        strsql = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68)
        ' As in the other update methods, the key column name goes into the text and its value
        ' goes into @key.
        strsql = strsql & " where " & tt1 & " = @key"
        ' Nothing as the key becomes '', never NULL, so the comparison is always against a string.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' The statement becomes runnable only at this point, once 35 parameters are on cmd.
        cmd.CommandText = strsql
        Try
            oCmd.Connection.Open()
            ' A statement that the server rejects, such as one naming an unknown column, throws
            ' here and goes to the Catch.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            ' A4122 marks failures from this method.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4122")
        Finally
            ' Finally closes the connection on every path out of the Try.
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' Same contract as Update_record14, with t1..t54 giving 27 pairs.
     ''' </summary>
     Public Sub Update_record11(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)

        ' Each call starts with a new connection in oCmd.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Dim strsql As String = "update " & table_name & " set " & t1 & " = '" & t2 & "' ," & t3 & " = '" & t4 & "'," & t5 & " = '" & t6 & "'," & t7 & " = '" & t8 & "'," & t9 & " = '" & t10 & "'," & t11 & " = '" & t12 & "'," & t13 & " = '" & t14 & "'," & t15 & " = '" & t16 & "'," & t17 & " = '" & t18 & "'," & t19 & " = '" & t20 & "'," & t21 & " = '" & t22 & "'," & t23 & " = '" & t24 & "'," & t25 & " = '" & t26 & "'," & t27 & " = '" & t28 & "'," & t29 & " = '" & t30 & "',"
        strsql = strsql & t31 & " = '" & t32 & "',"
        strsql = strsql & t33 & " = '" & t34 & "',"
        strsql = strsql & t35 & " = '" & t36 & "',"
        strsql = strsql & t37 & " = '" & t38 & "',"
        strsql = strsql & t39 & " = '" & t40 & "',"
        strsql = strsql & t41 & " = '" & t42 & "',"
        strsql = strsql & t43 & " = '" & t44 & "' ,"
        strsql = strsql & t45 & " = '" & t46 & "',"
        strsql = strsql & t47 & " = '" & t48 & "',"
        strsql = strsql & t49 & " = '" & t50 & "',"
        strsql = strsql & t51 & " = '" & t52 & "',"
        strsql = strsql & t53 & " = '" & t54 & "'"

        strsql = strsql & " where " & tt1 & " = '" & tt2 & "'"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(strsql, oCmd.Connection)
        cmd.CommandText = String.Empty
        cmd.Parameters.Clear()
        ' The 54 strings give 27 pairs, @v0..@v26. The assignments follow argument order, so t1 is
        ' always the first column set.
        strsql = "update " & table_name & " set " & BuildSetClause(cmd,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54)
        ' The WHERE clause compares the tt1 column with the bound key.
        strsql = strsql & " where " & tt1 & " = @key"
        ' A key given as Nothing is sent as '', matching only rows whose key is an empty string.
        cmd.Parameters.AddWithValue("@key", If(tt2, String.Empty))
        ' Text and parameters are complete here: 27 values plus @key.
        cmd.CommandText = strsql
        Try
            oCmd.Connection.Open()
            ' All rows whose key matches receive the 27 values in a single statement.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

            ' A4123 marks failures from this method.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4123")
        Finally
            ' The connection is closed whether or not the update succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
     ''' <summary>
     ''' Saves one user's display and permission settings, matching uname against t100. The column
     ''' names are fixed here, so each t argument lands in the column written beside it. t31, t33
     ''' and t34 have no parameter.
     ''' </summary>
     Public Sub Update_record4(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Integer, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t32 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String)
        ' oCmd gets a new connection. Unlike the generic update methods, this one opens it on the
        ' first line of the Try.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Try
            ' Unlike the generic update methods, the connection opens before the statement is
            ' built. An error while building is therefore also caught and reported.
            oCmd.Connection.Open()
            ' cmd starts empty, so BuildSetClause numbers the 82 values from @v0.
            Dim cmd As New SqlCommand(String.Empty, oCmd.Connection)
            ' The 82 pairs become @v0..@v81. sbar is appended separately because t4 is an Integer
            ' and does not go through BuildSetClause's string list.
            Dim strsql As String = "update " & table_name & " set " & BuildSetClause(cmd,
                "selp", t1, "selw", t2, "selbox", t3, "smony", t5, "snumshow", t6, "sdis", t7, "bas30", t8, "snscub", t9, "bas13", t10,
                "bas25", t11, "d_payment", t12, "bas26", t13, "fidshow", t14, "m_sel", t15, "m_sdis_s", t16, "m_tran_s", t17, "sbashow", t18,
                "spshow", t19, "sdshow", t20, "sunshow", t21, "sdnshow", t22, "sushow", t23, "ssshow", t24, "agent_s", t25, "bas29", t26,
                "bas31", t27, "bas32", t28, "sbname", t29, "snshow", t30, "bas38", t32, "bas41", t35, "bas1", t36, "bas14", t37,
                "bas17", t38, "bas18", t39, "bas19", t40, "bas20", t41, "bas21", t42, "bas22", t43, "bas50", t44, "bas43", t45,
                "bas51", t46, "bas52", t47, "bas53", t48, "bas54", t49, "bas55", t50, "bas56", t51, "bas57", t52, "bas58", t53,
                "bas59", t54, "bas60", t55, "bas61", t56, "bas62", t57, "bas136", t58, "bas140", t59, "bas141", t60, "bas142", t61,
                "bas143", t62, "bas144", t63, "bas145", t64, "bas146", t65, "bas245", t66, "bas246", t67, "bas247", t68, "bas248", t69,
                "bas249", t70, "bas251", t71, "bas252", t72, "bas254", t73, "bas255", t74, "reselp", t75, "rsunshow", t76, "rsushow", t77,
                "rsdshow", t78, "rssshow", t79, "rsnumshow", t80, "m_sdis_r", t81, "m_tran_rs", t82, "rs_not", t83, "f_not", t84,
                "rsnscub", t85, "fiushow", t86) & ", sbar = @sbar where uname = @key"
            ' AddWithValue takes its type from the Integer, so sbar receives a number, not text.
            cmd.Parameters.AddWithValue("@sbar", t4)
            ' The key column is fixed as uname here; table_name is the only identifier the caller
            ' supplies.
            cmd.Parameters.AddWithValue("@key", If(t100, String.Empty))
            ' The finished text reads "update <table> set selp = @v0, selw = @v1, ..., fiushow =
            ' @v81, sbar = @sbar where uname = @key", carrying 84 parameters in all.
            cmd.CommandText = strsql
            ' The connection is already open from the start of the Try, so the statement runs
            ' straight away.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            ' Any failure, from Open through execution, shows caption code A1334 and is not passed
            ' to the caller.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1334")
        Finally
            ' The connection is closed whether the update ran or failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes bas33, bas34, bas35, bas36, bas253 and bas256 from t1..t6, in that order, on the rows
    ''' whose uname equals t100. It follows the same open-then-build order as Update_record4.
    ''' </summary>
    Public Sub Update_record6(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        ' A new connection replaces whatever oCmd held before.
        oCmd = New SqlCommand() With {.Connection = New SqlConnection(CSUD)}
        Try
            ' The connection is opened before the statement is built, so a failure while building
            ' is caught and reported too.
            oCmd.Connection.Open()
            Dim cmd As New SqlCommand(String.Empty, oCmd.Connection)
            ' The text becomes "update <table> set bas33 = @v0, bas34 = @v1, bas35 = @v2, bas36 =
            ' @v3, bas253 = @v4, bas256 = @v5 where uname = @key".
            Dim strsql As String = "update " & table_name & " set " & BuildSetClause(cmd, "bas33", t1, "bas34", t2, "bas35", t3, "bas36", t4, "bas253", t5, "bas256", t6) & " where uname = @key"
            ' t100 is matched as text against uname, and Nothing is sent as ''.
            cmd.Parameters.AddWithValue("@key", If(t100, String.Empty))
            cmd.CommandText = strsql
            ' Every row with a matching uname gets the six values; if none matches, nothing
            ' changes.
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception
            ' Errors show caption code A2042 and are not rethrown.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2042")
        Finally
            ' The connection is closed on every path.
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Function BuildSetClause(ByVal cmd As SqlCommand, ByVal ParamArray pairs() As String) As String
        ' parts holds one assignment per pair, in argument order, so the SET clause lists columns
        ' in the order the caller passed them.
        Dim parts As New List(Of String)
        ' The loop stops at Length - 2, so a trailing column name with no value is dropped. Five
        ' arguments give pairs at 0 and 2 only.
        For i As Integer = 0 To pairs.Length - 2 Step 2
            ' Names follow the current parameter count, so parameters already on cmd push the
            ' numbering up and no two @v names collide. "@key" and "@sbar" are added later and are
            ' outside the @v series.
            Dim pname As String = "@v" & cmd.Parameters.Count.ToString()
            ' A Nothing value is stored as an empty string, so the column receives '' rather than
            ' NULL.
            cmd.Parameters.AddWithValue(pname, If(pairs(i + 1), String.Empty))
            ' Column names go into the text exactly as passed; only the values travel as
            ' parameters.
            parts.Add(pairs(i) & " = " & pname)
        Next
        ' The pieces are joined with ", ". With fewer than two strings the loop never runs and the
        ' result is an empty string, so the caller's statement has no assignments, the server
        ' rejects it, and the caller's Catch reports the error.
        Return String.Join(", ", parts)
    End Function

    ''' <summary>
    ''' Lists matching account names in ListBox13 on every text change, which means one query per
    ''' keystroke.
    ''' </summary>
    Private Sub TextBox9_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox9.TextChanged
        ' nfff is an Integer compared with the string "0"; VB converts the string before
        ' comparing. The search runs only while nfff is 0.
        If nfff = "0" Then
            ' Errors from the query or from filling the list are shown in a message box and go no
            ' further than this handler.
            Try

                Dim strsql As String
                Dim ds As New DataSet
                ' The text is trimmed, so a box holding only spaces counts as empty and simply
                ' hides the list.
                Dim sdsd As String = TextBox9.Text.Trim
                ' The list is cleared before the query, so old matches never stay behind, even if
                ' the query fails.
                Me.ListBox13.Items.Clear()
                ' A non-empty trimmed text is the only case that queries the database.
                If sdsd <> "" Then
                    ' AND binds tighter than OR, so this reads (acom matches, aend '3', cchek '0')
                    ' OR (acom matches, aend '1', cchek '0'). The single @acom parameter serves
                    ' both places. Rows are sorted by aname, although the list shows acom.
                    strsql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '1' AND cchek = '0' order by aname asc"

                    ' The adapter opens and closes its own connection during Fill.
                    Dim da3 As New SqlDataAdapter(strsql, CSUD)
                    ' Wrapping the text in % matches it anywhere in acom, so "cash" matches "petty
                    ' cash box". A % or _ typed by the user also acts as a LIKE wildcard.
                    da3.SelectCommand.Parameters.AddWithValue("@acom", "%" & sdsd & "%")
                    ' A new DataSet is created for each search, so no rows from an earlier
                    ' keystroke are carried over.
                    ds = New DataSet
                    ' Fill also creates Tables(0) when nothing matches, so reading its Rows.Count
                    ' below works on an empty result.
                    da3.Fill(ds)
                    ' i is the index of the last row: -1 for no rows and 0 for one row.
                    Dim i As Integer = ds.Tables(0).Rows.Count - 1
                    ' Three matching rows give i = 2, which falls to the last case and adds rows
                    ' 0, 1 and 2 in aname order.
                    Select Case i
                        ' With no match, focus stays in the box with the caret at the end, and the
                        ' list is hidden.
                        Case Is < 0
                            ' Focus and caret are reset so the user can keep typing where they
                            ' stopped.
                            TextBox9.Focus()
                            TextBox9.SelectionStart = TextBox9.Text.Length
                            ' The string "0" converts to the Integer 0, so no text is left
                            ' selected.
                            TextBox9.SelectionLength = "0"
                            ' The list was already cleared above, and hiding it leaves no empty
                            ' box on screen.
                            Me.ListBox13.Visible = False
                        ' A single row is added exactly as the loop below would add it.
                        Case Is = "0"
                            ' data_row keeps the last row read after the handler ends.
                            data_row = ds.Tables(0).Rows(i)
                            ' select * returns every column, but only acom reaches the list.
                            Me.ListBox13.Items.Add(data_row.Item("acom"))
                            ' Making the list visible and bringing it to the front puts it above
                            ' any control that overlaps it.
                            Me.ListBox13.Visible = True
                            Me.ListBox13.BringToFront()
                        ' This case covers two or more rows, with i at least 1.
                        Case Is > "0"
                            ' "0" converts to 0, so the loop runs from the first row to the last.
                            For ii As Integer = "0" To i
                                ' data_row is reassigned on each pass, so it ends on the last row
                                ' listed.
                                data_row = ds.Tables(0).Rows(ii)
                                ' The items are added in the query's aname order, so their order
                                ' in the list follows aname and not acom.
                                Me.ListBox13.Items.Add(data_row.Item("acom"))
                            Next
                            ' The list is shown only after all rows have been added.
                            Me.ListBox13.Visible = True
                            Me.ListBox13.BringToFront()
                    End Select
                Else
                    ' An empty or all-space box hides the list; Clear has already emptied it.
                    Me.ListBox13.Visible = False
                End If

            Catch ex As Exception
                ' Caption code A1336 marks errors from this search.
                MsgBox(ex.Message, vbExclamation, "DorroRio - A1336")
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Enter runs the same handling as leaving the box. Escape hides the list and empties the box.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        ' Chr(Keys.Enter) is character 13, the carriage return that KeyPress reports for Enter.
        If e.KeyChar = Chr(Keys.Enter) Then TextBox9_Leave(sender, e)
        ' Chr(Keys.Escape) is character 27, the character KeyPress reports for Escape.
        If e.KeyChar = Chr(Keys.Escape) Then
            ' Hiding happens only if the list is showing; the text is emptied below either way.
            If Me.ListBox13.Visible = True Then
                ' The list is hidden before the text changes, so it is already out of sight when
                ' TextChanged runs.
                Me.ListBox13.Visible = False
            End If
            ' Setting Text raises TextChanged. While nfff is 0, that handler clears ListBox13 and
            ' hides it again, without querying, because the text is empty.
            TextBox9.Text = ""
        End If
    End Sub
End Class
