' Saves a card by replacing its row in libraw01: updatee deletes any row whose taa01 equals the
' given key, then inserts a new row of 150 positional values. Both helpers store a new command in
' the shared oCmd field, open a fresh connection from CSUD, run one parameterised command and
' close the connection in Finally. delet_record1 shows its own errors and returns normally, so the
' insert always follows. insert_record001 shows its error and then rethrows it.
Imports System.Data.SqlClient
Partial Public Class Form184
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes exactly 150 strings so that one call fills one full row; callers pad unused trailing
    ''' columns with empty strings.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String)
        ' oCmd only carries the connection here; the statement runs through ocmd_com, which shares
        ' that connection, so closing oCmd.Connection in Finally also ends ocmd_com's session.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim ocmd_com As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The array order decides the column order. t1 goes into the table's first column,
            ' t150 into its 150th.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150}
            Dim param_names As New List(Of String)
            ' Names are one-based. For example, i = 0 gives "@t1" and i = 149 gives "@t150". A
            ' Nothing value is sent as "" rather than as DBNull.
            For i As Integer = 0 To values.Length - 1
                param_names.Add("@t" & (i + 1))
                ocmd_com.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' No column list is given, so the table must have exactly 150 columns, in the same
            ' order as t1 to t150. Only the values are parameters; table_name is pasted into the
            ' SQL text as given.
            ocmd_com.CommandText = "insert into " + table_name + " values ( " + String.Join(",", param_names) + ")"
            ocmd_com.ExecuteNonQuery()
        Catch ex As Exception
            ' A4356 marks a failure while opening or inserting. The error is shown here and then
            ' thrown back to the caller, so saave and updatee skip their success steps.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4356")
            ' Throw without an argument keeps the original stack trace. Finally still closes the
            ' connection before the exception leaves.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The key t1 is passed as an Integer to String parameters, so it is converted to text, for
    ''' example 7 becomes "7".
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            ' The delete runs on its own connection and commits before the insert starts. If the
            ' insert then fails, the old row stays deleted and no new row replaces it.
            delet_record1("libraw01", "taa01", t1)
            ' Each Val call turns a textbox into a Double, which is then passed on as text.
            ' Val("12abc") gives "12", and an empty box gives "0". TextBox41 and TextBox42 are not
            ' trimmed, but Val skips leading blanks. The first 108 arguments carry data and the 42
            ' trailing "" fill columns 109 to 150.
            insert_record001("libraw01", t1, ComboBox1.Text.Trim, chh1, Label138.Text, ToolStripLabel4.Text, Val(TextBox5.Text.Trim), Val(TextBox6.Text.Trim), Val(TextBox3.Text.Trim), Val(TextBox2.Text.Trim), Label5.Text, Label4.Text, cli105, cli104, cli103, cli102, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), Val(TextBox4.Text.Trim), Val(TextBox1.Text.Trim), Label2.Text, Label1.Text, cli7, cli6, cli5, cli4, Val(TextBox11.Text.Trim), Val(TextBox12.Text.Trim), Val(TextBox10.Text.Trim), Val(TextBox9.Text.Trim), Label11.Text, Label7.Text, cli14, cli13, cli12, cli11, Val(TextBox15.Text.Trim), Val(TextBox16.Text.Trim), Val(TextBox14.Text.Trim), Val(TextBox13.Text.Trim), Label13.Text, Label12.Text, cli21, cli20, cli19, cli18, Val(TextBox19.Text.Trim), Val(TextBox20.Text.Trim), Val(TextBox18.Text.Trim), Val(TextBox17.Text.Trim), Label15.Text, Label14.Text, cli28, cli27, cli26, cli25, Val(TextBox23.Text.Trim), Val(TextBox24.Text.Trim), Val(TextBox22.Text.Trim), Val(TextBox21.Text.Trim), Label17.Text, Label16.Text, cli35, cli34, cli33, cli32, Val(TextBox39.Text.Trim), Val(TextBox40.Text.Trim), Val(TextBox38.Text.Trim), Val(TextBox37.Text.Trim), Label35.Text, Label34.Text, cli63, cli62, cli61, cli60, Val(TextBox27.Text.Trim), Val(TextBox28.Text.Trim), Val(TextBox26.Text.Trim), Val(TextBox25.Text.Trim), Label26.Text, Label25.Text, cli42, cli41, cli40, cli39, Val(TextBox31.Text.Trim), Val(TextBox32.Text.Trim), Val(TextBox30.Text.Trim), Val(TextBox29.Text.Trim), Label29.Text, Label28.Text, cli49, cli48, cli47, cli46, Val(TextBox35.Text.Trim), Val(TextBox36.Text.Trim), Val(TextBox34.Text.Trim), Val(TextBox33.Text.Trim), Label32.Text, Label31.Text, cli56, cli55, cli54, cli53, Val(TextBox41.Text), Val(TextBox42.Text), go_left, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' This line is reached only if insert_record001 did not throw. A failed delete does
            ' not stop it.
            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' The delete and the insert each show their own errors; a failed insert is also
            ' passed on to here, so the success message above is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The table and column names are joined into the SQL text; only the value goes through a
        ' parameter.
        Dim str_delete As String = "delete from " + table_name + " where " + t1 + " = @t2 "
        Dim ocmd_com As SqlCommand = New SqlCommand(str_delete, oCmd.Connection)
        ' A Nothing key is sent as "", so it matches rows whose key equals an empty string.
        ocmd_com.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            ocmd_com.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown but not rethrown, so the caller goes on as if the delete had
            ' worked.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
