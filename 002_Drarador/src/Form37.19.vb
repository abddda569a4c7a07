' Writes rows into SQL Server tables and refills this form's grid and one group of combo boxes.
' Each insert method takes a fixed number of string values, puts a new SqlConnection built from
' CSUD on the shared oCmd field, and passes the values to insert_command, which builds a
' positional, parameterized INSERT. The statement runs once, and the connection is closed in
' Finally whether or not it succeeded. update_record9 builds its command on oCmd.Connection, so it
' expects an insert method to have set oCmd first. Each Try block shows errors in a message box
' instead of raising them, so callers get no failure signal.
Imports System.Data.SqlClient
Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    Private Shared Function insert_command(ByVal table_name As String, ByVal connection As SqlConnection, ByVal ParamArray values() As String) As SqlCommand
        ' The array is sized from values.Length, so it holds exactly one name per value.
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            names(i) = "@p" & i
        Next
        ' The command is tied to the connection the caller passes in but does not open it; the
        ' caller opens and closes it around ExecuteNonQuery.
        Dim cmd As SqlCommand = New SqlCommand("insert into " & table_name & " values ( " & String.Join(",", names) & ")", connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string, so no parameter is ever null and no
            ' column gets a database NULL from this path.
            cmd.Parameters.AddWithValue(names(i), If(values(i), ""))
        Next
        Return cmd
    End Function
    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        Dim sqlstring As String = "update " & table_name & " set " & t1 & " = @v1," & t3 & " = @v2 where " & t5 & " = @v3"
        ' No new connection is made here; the one last stored on oCmd by an insert method is
        ' reused, so one of them must have run before this is called.
        Dim cmd As SqlCommand = New SqlCommand(sqlstring, oCmd.Connection)
        ' As in insert_command, Nothing is bound as an empty string.
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' 48 is the exclamation icon plus 0 for an OK button only. The error is shown and then
            ' swallowed, so the caller continues as if the update had run.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2588")

        Finally
            ' This runs after both success and failure, so the shared connection is always left
            ' closed for the next user of oCmd.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 26 values, passed in column order to insert_command.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)
        ' Replaces the shared oCmd with a fresh command whose only use here is to carry a new
        ' connection. The INSERT itself is the separate cmd object.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The values are passed in the same order as the parameters, so t1 becomes @p0 and t26
        ' becomes @p25.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors from opening the connection or running the insert, such as a column-count
            ' mismatch, are shown here and not raised.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2559")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as insert_record2, with exactly 34 values in column order.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 to t34 map to @p0 to @p33.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2560")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with exactly 33 values in column order.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 to t33 map to @p0 to @p32.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2558")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with 215 values, so the target table must have exactly 215 columns in this order.
    ''' Some parameters are declared without ByVal, but that is still by-value in Visual Basic, so
    ''' all 215 are passed alike.
    ''' </summary>
    Public Sub Insert_record170(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, t34 As String, ByVal t35 As String, ByVal t36 As String, t37 As String, t38 As String, ByVal t39 As String, ByVal t40 As String, t41 As String, t42 As String, ByVal t43 As String, ByVal t44 As String, t45 As String, t46 As String, ByVal t47 As String, ByVal t48 As String, t49 As String, t50 As String, ByVal t51 As String, ByVal t52 As String, t53 As String, t54 As String, ByVal t55 As String, ByVal t56 As String, t57 As String, t58 As String, ByVal t59 As String, ByVal t60 As String, t61 As String, t62 As String, ByVal t63 As String, ByVal t64 As String, t65 As String, t66 As String, ByVal t67 As String, ByVal t68 As String, t69 As String, t70 As String, ByVal t71 As String, ByVal t72 As String, t73 As String, t74 As String, ByVal t75 As String, ByVal t76 As String, t77 As String, t78 As String, ByVal t79 As String, ByVal t80 As String, t81 As String, t82 As String, ByVal t83 As String, ByVal t84 As String, t85 As String, t86 As String, ByVal t87 As String, ByVal t88 As String, t89 As String, t90 As String, ByVal t91 As String, ByVal t92 As String, t93 As String, t94 As String, ByVal t95 As String, ByVal t96 As String, t97 As String, t98 As String, ByVal t99 As String, ByVal t100 As String, t101 As String, t102 As String, ByVal t103 As String, ByVal t104 As String, t105 As String, t106 As String, ByVal t107 As String, ByVal t108 As String, t109 As String, t110 As String, ByVal t111 As String, ByVal t112 As String, t113 As String, t114 As String, ByVal t115 As String, ByVal t116 As String, t117 As String, t118 As String, ByVal t119 As String, ByVal t120 As String, t121 As String, t122 As String, ByVal t123 As String, ByVal t124 As String, t125 As String, t126 As String, ByVal t127 As String, ByVal t128 As String, t129 As String, t130 As String, ByVal t131 As String, ByVal t132 As String, t133 As String, t134 As String, ByVal t135 As String, ByVal t136 As String, t137 As String, t138 As String, ByVal t139 As String, ByVal t140 As String, t141 As String, t142 As String, ByVal t143 As String, ByVal t144 As String, t145 As String, t146 As String, ByVal t147 As String, ByVal t148 As String, t149 As String, t150 As String, ByVal t151 As String, ByVal t152 As String, t153 As String, t154 As String, ByVal t155 As String, ByVal t156 As String, t157 As String, t158 As String, ByVal t159 As String, ByVal t160 As String, t161 As String, t162 As String, ByVal t163 As String, ByVal t164 As String, t165 As String, t166 As String, ByVal t167 As String, ByVal t168 As String, t169 As String, t170 As String, ByVal t171 As String, ByVal t172 As String, t173 As String, t174 As String, ByVal t175 As String, ByVal t176 As String, t177 As String, t178 As String, ByVal t179 As String, ByVal t180 As String, t181 As String, t182 As String, ByVal t183 As String, ByVal t184 As String, t185 As String, t186 As String, ByVal t187 As String, ByVal t188 As String, t189 As String, t190 As String, ByVal t191 As String, ByVal t192 As String, t193 As String, t194 As String, ByVal t195 As String, ByVal t196 As String, t197 As String, t198 As String, ByVal t199 As String, ByVal t200 As String, t201 As String, t202 As String, ByVal t203 As String, ByVal t204 As String, t205 As String, t206 As String, ByVal t207 As String, ByVal t208 As String, t209 As String, t210 As String, ByVal t211 As String, ByVal t212 As String, t213 As String, t214 As String, ByVal t215 As String)

        ' A new command and a new connection replace the ones on oCmd, leaving any earlier
        ' connection to its previous owner.
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 to t215 map to @p0 to @p214, making one statement with 215 parameters.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170, t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190, t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210, t211, t212, t213, t214, t215)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' As in the other insert methods, a failure is only shown, and the row is not written.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5093")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with exactly 74 values in column order.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 to t74 map to @p0 to @p73.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3071")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow, with exactly 50 values in column order.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' t1 to t50 map to @p0 to @p49.
        Dim cmd As SqlCommand = insert_command(table_name, oCmd.Connection,
            t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4982")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties DataGridView1 and refills it with 600 blank rows, resetting doa and first to 0 so
    ''' later code starts again from the beginning.
    ''' </summary>
    Sub cler_datagrid()

        Try
            ' Rows.Clear removes existing rows before new ones are added, so the grid ends with
            ' 600 rows no matter how many it had before.
            DataGridView1.Rows.Clear()
            doa = 0
            ' Rows.Add with a count adds that many empty rows in one call.
            DataGridView1.Rows.Add(600)
            first = 0
            ' The two helpers run only after the 600 rows exist, so they get the refilled grid and
            ' not an empty one.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5330")

        End Try
    End Sub
    ''' <summary>
    ''' ComboBox12 is always filled from drarador021 in taa09 order. Languages "1" and "3" use taa03
    ''' and also fill ComboBox16 and ComboBox17. Language "2" uses taa04 and fills only ComboBox12.
    ''' </summary>
    Sub lod_c12()
        ' Any database or control error below is caught and shown, which leaves ComboBox12 with
        ' whatever items were added before the failure.
        Try
            ' Only ComboBox12 is cleared here; ComboBox16 and ComboBox17 keep their current items
            ' and get new ones added.
            ComboBox12.Items.Clear()
            strSQL1 = "select * from drarador021 order by taa09"
            ' The adapter is built from a connection string, so Fill opens and closes its own
            ' connection and does not use oCmd.
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the index of the last row, so an empty table gives -1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ' When there are no rows, the method returns with ComboBox12 already cleared and
                ' no text set.
                Exit Sub
            End If
            ' The loop runs from index 0 to kk1 inclusive, so it visits every row in taa09 order.
            For kkk1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(kkk1)
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox12.Items.Add(data_row1("taa03"))
                    ComboBox16.Items.Add(data_row1("taa03"))
                    ComboBox17.Items.Add(data_row1("taa03"))
                ElseIf close_lan = "2" Then
                    ComboBox12.Items.Add(data_row1("taa04"))
                End If
            Next
            ' Selects the first entry as the displayed text. If close_lan matched none of the
            ' branches, no items were added, and Items(0) raises an error that the Catch below
            ' shows.
            ComboBox12.Text = ComboBox12.Items(0)
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3002")

        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in TextBox4 runs the same code as leaving the box.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Chr(13) is the carriage return sent by the Enter key; other keys reach the box normally.
        If e.KeyChar = Chr(13) Then
            ' The KeyPress sender and arguments are passed straight to the Leave handler. The key
            ' press is not marked handled, so the Enter key still reaches the box as usual.
            TextBox4_Leave(sender, e)
        End If
    End Sub
End Class
