' Adds rows to SQL Server tables with fixed-size helpers, updates rows with two small update
' helpers, and adds a missing mklfa entry through one lookup routine. Each insert helper puts a
' fresh connection from CSUD into oCmd, builds a positional "insert into ... values (@t1..@tN)"
' statement with Param_names, binds its arguments through Add_value_params, and shows any failure
' in a message box instead of throwing. The update helpers reuse the connection oCmd already
' holds, so an insert helper has to have run first. Mklfa reads ComboBox19 or ComboBox20 according
' to close_lan, inserts a new numbered row through Insert_record101 when no active row matches,
' then refills both combo boxes from the table.
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Drawing.Graphics
Imports System.IO.Ports

Imports System.Data
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, current row, row count and query text used by Mklfa; they are fields, so their last
    ''' values remain after the method returns.
    ''' </summary>
    Dim data_adapter20 As SqlDataAdapter
    Dim data_row20 As DataRow
    ''' <summary>
    ''' Index of the last row in the latest mklfa result, so -1 means the query returned no rows.
    ''' </summary>
    Dim kk20 As Integer
    Dim query20 As String

    Function Param_names(ByVal count As Integer) As String
        Dim names(count - 1) As String
        For n As Integer = 1 To count
            names(n - 1) = "@t" & n
        Next
        Return String.Join(",", names)
    End Function
    Sub Add_value_params(ByVal command As SqlCommand, ByVal ParamArray values() As String)
        For n As Integer = 1 To values.Length
            command.Parameters.AddWithValue("@t" & n, If(values(n - 1), ""))
        Next
    End Sub

    ''' <summary>
    ''' Inserts ten values with no column list, so they must line up with the table's columns in
    ''' number and order. Errors are shown and swallowed, so the caller cannot tell whether the row
    ''' was written.
    ''' </summary>
    Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        ' oCmd is replaced only to carry a new connection. The statement runs through oCmds on
        ' that same connection, and the connection stays in oCmd afterwards for the update
        ' helpers.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(10) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4941")
        Finally
            ' Closing in Finally releases the connection whether or not the insert succeeded. The
            ' object is kept in oCmd and can be opened again by a later call.
            oCmd.Connection.Close()
        End Try

    End Sub
    Sub Update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim Upquery As String = "update " & table_name & " set " & t1 & " = @t1," & t3 & " = @t2 where " & t5 & " = @t3"
        ' Reuses the connection last stored in oCmd rather than creating one. This line is outside
        ' the Try, so if oCmd has not been set yet the exception reaches the caller instead of the
        ' message box.
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t2, t4, t6)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Sub Update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        Dim Upquery As String = "update " & table_name & " set " & t1 & " = @t1," & t3 & " = @t2," & t5 & " = @t3 where " & t7 & " = @t4"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t2, t4, t6, t8)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5296")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets Lode_inv to "L" when focus leaves the toolbar text box, then calls the Process3_Exited
    ''' handler directly with the same sender and arguments. The flag is assigned first so that it
    ''' already holds "L" while that handler runs.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Lode_inv = "L"
        Process3_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Same flow as Insert_record3 for a row of 33 values.
    ''' </summary>
    Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(33) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        ' The count given to Param_names and the number of arguments here must stay equal. An
        ' extra placeholder would leave a parameter unbound, and the insert would fail into the
        ' message box.
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2558")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for a row of 30 values.
    ''' </summary>
    Sub Insert_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(30) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4140")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for a row of 26 values.
    ''' </summary>
    Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(26) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2559")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for a row of 34 values.
    ''' </summary>
    Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(34) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2560")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for a row of 74 values.
    ''' </summary>
    Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(74) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2665")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow for a row of 215 values. The count passed to Param_names and the argument list
    ''' must be changed together.
    ''' </summary>
    Sub Insert_record170(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String, ByVal t211 As String, ByVal t212 As String, ByVal t213 As String, ByVal t214 As String, ByVal t215 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(215) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160, t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180, t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200, t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2556")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub Mklfa()

        ' Va1 holds the trimmed combo text, Va2 the new running code and Va4 that code padded to
        ' three digits.
        Dim Va1, Va2, Va4 As String
        Try
            ' close_lan "1" and "3" read ComboBox19 and search column mklfa2, while "2" reads
            ' ComboBox20 and searches mklfa10. For any other value Va1 stays Nothing.
            If close_lan = "1" Or close_lan = "3" Then
                Va1 = ComboBox19.Text.Trim
            ElseIf close_lan = "2" Then
                Va1 = ComboBox20.Text.Trim
            End If
            ' VB treats Nothing as equal to "", so an empty combo box and an unrecognised
            ' close_lan value both leave here without touching the database.
            If Va1 = "" Then
                Exit Sub
            End If

            If close_lan = "1" Or close_lan = "3" Then
                ' Only rows with mklfa8 = 1 count as a match, so text stored in a row with another
                ' mklfa8 value still gets a new row below.
                query20 = "select * from mklfa where mklfa2 = @t1 and mklfa8 =1"
            ElseIf close_lan = "2" Then
                query20 = "select * from mklfa where mklfa10 = @t1 and mklfa8 =1"
            End If
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@t1", Va1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' A result of -1 means no active row has this text, and that is the only case that
            ' inserts.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' Sorting by mklfa1 puts the highest code in the last row.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa1"
                ' The filter on mklfa3 = '1' limits which rows set the next code.
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet

                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' Adds 1 to the mklfa1 of the last sorted row: if that row holds 41, Va2
                    ' becomes "42". The sum is stored in a String and converted again when passed
                    ' as an Integer to Insert_record101.
                    Va2 = data_row1("mklfa1") + 1 'รัน number
                Else
                    ' With no such rows the numbering starts at 1.
                    Va2 = "1"
                End If
                ' Pads the code to three digits for mklfa4: 7 becomes "007", 42 becomes "042", and
                ' 123 or 1000 stays as it is.
                If Va2 <= 9 Then
                    Va4 = "00" & Va2
                ElseIf Va2 <= 99 Then
                    Va4 = "0" & Va2
                Else
                    Va4 = Va2
                End If
                ' Writes 20 positional values: the code, the text, 1, the padded code and 0, then
                ' the text again as the tenth value and a combined "code text text" string as the
                ' twelfth. For Va2 = "42" and Va1 = "Red", Va4 is "042" and that string is "42 Red
                ' Red".
                Insert_record101("mklfa", Va2, Va1, 1, Va4, 0, "", 1, 1, "", Va1, "", Va2 & " " & Va1 & " " & Va1, "", "", "", "", "", "", "", "")
                ' Reloads every row with mklfa8 = 1, sorted by mklfa2, to rebuild both lists.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' Both lists are cleared and refilled in the same loop, so item i of ComboBox19
                ' and item i of ComboBox20 come from the same row. Filling them separately would
                ' break that pairing.
                ComboBox19.Items.Clear()
                ComboBox20.Items.Clear()
                For i = "0" To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' A blank item goes first, once, so no value can be chosen. If the query
                    ' returns no rows the loop does not run, and the lists stay empty without the
                    ' blank item.
                    If i = "0" Then
                        ComboBox19.Items.Add("")
                        ComboBox20.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                    ComboBox20.Items.Add(data_row20("mklfa10"))
                Next i
            End If

        Catch ex As Exception
            ' Any failure in the lookup, numbering or refill is reported here and ends the
            ' routine. Insert_record101 reports its own errors, so a failed insert still lets the
            ' refill run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2441")
        End Try
    End Sub
    ''' <summary>
    ''' Takes t1 and t3 as Integer, so a code that is not numeric fails while converting at the
    ''' call, before this method runs. Both are turned back into strings with CStr because
    ''' Add_value_params accepts only strings.
    ''' </summary>
    Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(20) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2442")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-value version of the same pattern, again converting the two Integer arguments with CStr
    ''' before binding.
    ''' </summary>
    Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Upquery As String = "insert into " & table_name & " values ( " & Param_names(6) & ")"
        Dim oCmds As SqlCommand = New SqlCommand(Upquery, oCmd.Connection)
        Add_value_params(oCmds, CStr(t1), t2, CStr(t3), t4, t5, t6)
        Try
            oCmd.Connection.Open()
            oCmds.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2568")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
