' Form103's data helpers write rows to SQL Server and keep a lookup table, mklfa, in step with two
' combo boxes. Each Insert_record variant packs a fixed number of strings into an array in
' argument order, then builds "insert into <table> values (@p0,...)" through Placeholders and
' AddValues, so the values must match the table's columns by position and count. Each insert puts
' a fresh connection built from CSUD on the shared oCmd, while Update_record9 and Update_record10
' run on whatever connection oCmd already holds, so oCmd must have been set first. Mklfa reads a
' name from ComboBox19 or ComboBox20 according to close_lan, adds it to mklfa with the next number
' when no active row has it, and refills both lists. Errors raised while opening or executing are
' shown in a message box with a code instead of being passed on.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mklfa reads this box's text when close_lan is "1" or "3" and refills it with the mklfa2
    ''' column of active mklfa rows.
    ''' </summary>
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox

    Public Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        ' oCmd only carries the connection; the statement itself runs on cmd. Leaving the new
        ' connection on oCmd is what lets the update helpers reuse it later.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        ' Array order decides column order: t1 fills the first column, t10 the tenth.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        ' With ten values this yields "insert into T values ( @p0,@p1,...,@p9)", and AddValues
        ' binds the same names by index.
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            ' The connection is opened only here, inside Try, so a refused connection is reported
            ' by the Catch below like any other error.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            ' The error is shown and swallowed, so the caller cannot tell a failed insert from a
            ' successful one.
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A4941")
        Finally
            ' Closing in Finally frees the connection on both success and failure; closing one
            ' that never opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the two columns named in t1 and t3 to the values t2 and t4 on every row where column
    ''' t5 equals t6. Column and table names go into the SQL text as given, and only values are
    ''' parameters.
    ''' </summary>
    Public Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim str As String
        ' Example: ("T","a","x","b","y","id","7") gives "update T set a = @v1,b = @v2 where id =
        ' @v3" with @v1 = "x", @v2 = "y" and @v3 = "7".
        str = "update " + table_name + " set " + t1 + " = @v1," + t3 + " = @v2 where " + t5 + " = @v3"
        ' No connection is created here; cmd uses the one an earlier call left on oCmd. That
        ' connection has been closed, and it is reopened below.
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        ' A Nothing value is sent as an empty string, so each parameter always carries a value;
        ' the same holds for @v2 and @v3.
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like Update_record9 but sets three columns (t1, t3, t5 to t2, t4, t6) on rows where
    ''' column t7 equals t8.
    ''' </summary>
    Public Sub Update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        Dim str As String
        ' Example: ("T","a","1","b","2","c","3","id","9") gives "update T set a = @v1,b = @v2,c =
        ' @v3 where id = @v4".
        str = "update " + table_name + " set " + t1 + " = @v1," + t3 + " = @v2," + t5 + " = @v3 where " + t7 + " = @v4"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        cmd.Parameters.AddWithValue("@v4", If(t8, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A5296")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The next fields hold Mklfa's lookup query result between its steps; each query replaces them
    ''' with new objects.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    Dim data_set20 As DataSet
    Dim data_row20 As DataRow
    ''' <summary>
    ''' Index of the last row in data_set20, so it is -1 when the query returned no rows.
    ''' </summary>
    Dim kk20 As Integer
    ''' <summary>
    ''' When the tool-strip text box loses focus, the shared Lode_inv flag is set to "L" first and
    ''' then Process3_Exited is called directly, so that handler runs with the flag already set.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        Lode_inv = "L"
        Process3_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Same pattern as Insert_record3 with 33 values; the target table must take exactly 33 columns
    ''' in this order.
    ''' </summary>
    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2558")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A4140")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Insert_record170(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the name typed in the active combo box exists as an active mklfa row. If it is
    ''' missing, Mklfa inserts it with the next number and reloads both combo boxes. If it already
    ''' exists, nothing changes.
    ''' </summary>
    Public Sub Mklfa()
        Dim tp1 As String
        Dim tp2 As String
        Dim tp3 As String
        Try
            ' close_lan chooses the source box: "1" or "3" use ComboBox19, and "2" uses
            ' ComboBox20.
            If close_lan = "1" Or close_lan = "3" Then
                tp1 = ComboBox19.Text.Trim
            ElseIf close_lan = "2" Then
                tp1 = ComboBox20.Text.Trim
            End If
            ' Any other close_lan value leaves tp1 as Nothing, which VB treats as equal to "", so
            ' both an empty box and an unknown mode end here.
            If tp1 = "" Then
                Exit Sub
            End If
            ' The lookup column follows the source box: mklfa2 for ComboBox19 and mklfa10 for
            ' ComboBox20, both limited to rows with mklfa8 = 1.
            If close_lan = "1" Or close_lan = "3" Then
                query20 = "select * from mklfa where mklfa2 = @name and mklfa8 =1"
            ElseIf close_lan = "2" Then
                query20 = "select * from mklfa where mklfa10 = @name and mklfa8 =1"
            End If

            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            ' The name is bound as a parameter rather than joined into the SQL text.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@name", tp1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' Only an unknown name goes on to numbering, insertion and the list refresh; for a
            ' known name the sub does nothing further.
            If kk20 < 0 Then
                ' The last row of this ordering supplies the number. The next number therefore
                ' follows the greatest mklfa1 among rows with mklfa3 = '1'.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa1"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' For example, mklfa1 = 41 on the last row gives tp2 = "42".
                    tp2 = data_row1.Item("mklfa1") + 1
                Else
                    ' With no rows having mklfa3 = '1', numbering starts at 1.
                    tp2 = "1"
                End If
                ' tp2 is compared as a number and padded to three digits, so 5 gives "005" and 42
                ' gives "042". Padding keeps text order numeric: "009" sorts before "010", while
                ' "9" would sort after "10". From 1000 up, tp3 is tp2 as it is.
                If tp2 <= 9 Then
                    tp3 = "00" & tp2
                ElseIf tp2 <= 99 Then
                    tp3 = "0" & tp2
                Else
                    tp3 = tp2
                End If
                ' Example: tp2 "42" and the name "Blue" give tp3 "042" and the twelfth value "42
                ' Blue Blue". The name fills both the 2nd and 10th values, and the 3rd and 8th
                ' values are 1. If those positions are the mklfa2, mklfa10, mklfa3 and mklfa8
                ' columns, the new row satisfies both lookups above. tp2 is converted to the
                ' Integer parameter t1 at this call, so a non-numeric value throws here and
                ' reaches the Catch below.
                Insert_record101("mklfa", tp2, tp1, 1, tp3, 0, "", 1, 1, "", tp1, "", tp2 & " " & tp1 & " " & tp1, "", "", "", "", "", "", "", "")

                ' This reload runs even when the insert failed, because Insert_record101 reports
                ' its error and then returns normally.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                ' kk20 is now the last index of all active rows, not of the name lookup.
                kk20 = data_set20.Tables(0).Rows.Count - 1

                ' Both lists are cleared before refilling. ComboBox19 receives mklfa2 and
                ' ComboBox20 mklfa10 from the same rows, in mklfa2 order.
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()
                ' The blank entry is added once before the first row, so each list starts with an
                ' empty choice. If no active rows exist, the loop does not run and both lists stay
                ' empty.
                For i = "0" To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = "0" Then
                        ComboBox19.Items.Add("")
                        ComboBox20.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                    ComboBox20.Items.Add(data_row20.Item("mklfa10"))
                Next
            End If
        Catch ex As Exception
            ' Errors from the queries, conversions or list updates are shown with this code, and
            ' the sub ends without refreshing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2441")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts 20 values into table_name. t1 and t3 arrive as Integers and are turned into text
    ''' with CStr before binding, so 42 is sent as "42" and converted by the server to the column's
    ''' type.
    ''' </summary>
    Public Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        ' Positions match the call in Mklfa: CStr(t1) becomes @p0 and CStr(t3) becomes @p2.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        str = "insert into " + table_name + " values ( " + Placeholders(values.Length) + ")"
        Dim cmd = New SqlCommand(str, oCmd.Connection)
        AddValues(cmd, values)

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch oErr As Exception
            MsgBox(oErr.Message, MsgBoxStyle.Exclamation, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Function Placeholders(ByVal count As Integer) As String
        ' With count 0, names(-1) is an empty array and the result is an empty string; every
        ' caller here passes at least 6.
        Dim names(count - 1) As String
        For n As Integer = 0 To count - 1
            names(n) = "@p" & n
        Next
        Return String.Join(",", names)
    End Function

    Private Sub AddValues(ByVal cmd As SqlCommand, ByVal values() As String)
        For n As Integer = 0 To values.Length - 1
            ' Nothing becomes "", so each placeholder gets a string value and the parameter count
            ' always equals values.Length.
            cmd.Parameters.AddWithValue("@p" & n, If(values(n), ""))
        Next
    End Sub

    ''' <summary>
    ''' Holds Mklfa's SQL text, first the name lookup and then the full reload of active rows.
    ''' </summary>
    Dim query20 As String
End Class
