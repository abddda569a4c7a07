' Inserts one row into a caller-named SQL Server table from a fixed list of positional values, in
' three variants that take 215, 20 and 6 values. Each variant builds an INSERT ... VALUES
' statement with numbered placeholders @p1..@pN and binds every value to its placeholder. It then
' runs the statement on a fresh connection made from CSUD and shows errors from opening or
' executing in a message box instead of throwing. No column list is named, so the table's column
' order must match the argument order.
Imports System.Data.SqlClient

Partial Public Class Form167
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes 215 string values for one row of table_name. The statement names no columns, so the
    ''' table must accept exactly this many values, in its own column order, or the server rejects
    ''' the insert.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)

        ' Each call replaces the form-level oCmd and gives it a new connection. oCmd only carries
        ' that connection; the statement itself runs through the local cmd below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' Gathering the arguments into an array lets both loops work by index. Array position i
        ' maps to placeholder @p(i+1), so t1 binds to @p1 and t215 binds to @p215.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11,
            t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23,
            t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36,
            t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64,
            t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79,
            t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95,
            t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111,
            t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127,
            t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143,
            t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159,
            t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175,
            t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201,
            t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215}

        ' Table names cannot be sent as parameters, so table_name is placed into the SQL text
        ' exactly as given. Any schema prefix or brackets must come from the caller.
        Dim str As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To values.Length - 1
            ' A comma goes before every placeholder except the first. For three values the text
            ' becomes "insert into T values ( @p1,@p2,@p3)".
            If i > 0 Then str &= ","
            str &= "@p" & (i + 1)
        Next
        str &= ")"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument is bound as an empty string, so the row stores '' rather than
            ' NULL. AddWithValue infers a string parameter type, and the server converts each
            ' value to its column's type. A value that cannot be converted fails the whole insert.
            cmd.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            ' Opening inside the Try means an unreachable server is also reported through the
            ' message box. The Finally closes the connection whether the insert succeeded or not,
            ' and Close does nothing harmful on a connection that never opened.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Each variant uses a different caption code, so the message box shows which insert
            ' failed. The error is not passed back, so the caller cannot tell whether the row was
            ' written.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4165")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Takes 20 values, with the first and third as Integers and the rest as strings. The table
    ''' must take exactly 20 values in this order.
    ''' </summary>
    Sub insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' CStr turns the two integers into text so all values follow the same string path. For
        ' example, t1 = 42 binds as "42", and the server converts it back if the column is
        ' numeric.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11,
            t12, t13, t14, t15, t16, t17, t18, t19, t20}

        Dim str As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To values.Length - 1
            If i > 0 Then str &= ","
            str &= "@p" & (i + 1)
        Next
        str &= ")"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4168")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern with 6 values. Positions 1 and 3 are Integers, as in insert_record101, so both
    ''' variants can feed tables whose first columns have the same layout.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' The array length sets the placeholder count, so this call always produces @p1 through
        ' @p6.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}

        Dim str As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To values.Length - 1
            If i > 0 Then str &= ","
            str &= "@p" & (i + 1)
        Next
        str &= ")"

        Dim cmd As New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' Empty or Nothing strings bind as ''. A numeric column at that position fails to
            ' convert '' and the insert is reported as an error.
            cmd.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The caption code identifies this 6-value variant. Execution continues after the
            ' message, and the Finally still closes the connection.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4169")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


End Class
