' Builds and runs parameterized single-row inserts for a Windows form against the SQL Server
' database reached through the connection string CSUD. Each Insert_record variant packs a fixed
' number of arguments into a string array. New_insert_command turns that array into a positional
' INSERT with @p0, @p1, … parameters, and the variant then opens a fresh connection, executes,
' reports any error in a message box and closes. The variants differ only in how many values they
' take and which arguments are Decimal or Integer and converted to text first. Mklfa uses
' Insert_record101 to store a name typed into ComboBox19 as a new mklfa row when no listed row has
' it, then reloads the combo box.
Imports System.Management
Partial Public Class Form115
    Inherits System.Windows.Forms.Form

    '*************************************************************************************************
    Private Function New_insert_command(ByVal table_name As String, ByVal values() As String, ByVal connection As SqlClient.SqlConnection) As SqlClient.SqlCommand
        ' The array has one name per value, so 3 values give @p0, @p1 and @p2.
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@p" & n
        Next
        ' There is no column list, so the values fill the table's columns in their declared order;
        ' the array length and order must match the table or the server rejects the insert. For
        ' table t and 3 values the text is "insert into t values ( @p0,@p1,@p2)". The table name
        ' is pasted into the text exactly as passed.
        Dim command As New SqlClient.SqlCommand("insert into " + table_name + " values ( " + String.Join(",", names) + ")", connection)
        For n As Integer = 0 To values.Length - 1
            ' Every value is a String, so each parameter is sent as text and the server converts
            ' it to its column's type. A Nothing entry is sent as "" rather than DBNull, so these
            ' helpers never write SQL NULL.
            command.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        ' The command is bound to the caller's connection but does not open it; the caller must
        ' open the connection before executing and close it afterwards.
        Return command
    End Function

    Public Sub Insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)

        ' oCmd is a form-level field that is replaced on every call, and only its Connection is
        ' used. That connection is handed to the built command, which is the one executed.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The 33 arguments go in order t1 to t33, so the target table must take exactly 33 values.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                                                  t31, t32, t33}, oCmd.Connection)
        Try
            ' Open sits inside the Try, so a failed connection and a failed insert both end in the
            ' same message box. The exception is not rethrown, so the caller cannot tell that
            ' nothing was inserted.
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1124")
        Finally
            ' This runs even when Open failed, and closing a SqlConnection that never opened does
            ' not throw.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts 16 values. The Decimal arguments are formatted with the invariant culture, e.g. 12.5
    ''' stays "12.5" under any culture; the Integer arguments go through CStr. The server then
    ''' converts that text to the column type.
    ''' </summary>
    Public Sub Insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Integer, ByVal t15 As String, ByVal t16 As Integer)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Sixteen values in total: positions 8 to 13 are the Decimals, positions 14 and 16 are the
        ' Integers, and t15 is passed through unchanged.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {
                                                                  t1, t2, t3,
                                                                  t4, t5, t6,
                                                                  t7, t8.ToString(System.Globalization.CultureInfo.InvariantCulture), t9.ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                  t10.ToString(System.Globalization.CultureInfo.InvariantCulture), t11.ToString(System.Globalization.CultureInfo.InvariantCulture), t12.ToString(System.Globalization.CultureInfo.InvariantCulture),
                                                                  t13.ToString(System.Globalization.CultureInfo.InvariantCulture), CStr(t14), t15,
                                                                  CStr(t16)}, oCmd.Connection)
        ' Errors are handled as in the other variants: shown with caption R1125 and swallowed,
        ' with the connection closed in Finally.
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1125")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' All ten strings pass through unchanged, so the table must take exactly 10 values.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {
                                                                  t1, t2, t3,
                                                                  t4, t5, t6,
                                                                  t7, t8, t9,
                                                                  t10}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4938")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' This works like Insert_record1 but with 34 values, t1 to t34.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                                                  t31, t32, t33, t34}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1126")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' These 74 values become parameters @p0 to @p73 in argument order.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                                          t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                                          t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                                          t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                                          t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                                                          t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                                          t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                                                          t71, t72, t73, t74}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1127")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub Insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' These 170 values become parameters @p0 to @p169 in argument order.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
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
                       t161, t162, t163, t164, t165, t166, t167, t168, t169, t170}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1128")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds the trimmed ComboBox19 text as a new mklfa row only when no row with mklfa8 = 1 already
    ''' has that mklfa2 value, then refreshes the combo box items from the table.
    ''' </summary>
    Public Sub Mklfa()
        Dim s21 As String
        Dim s2 As String
        Dim s3 As String
        Try
            ' Trimming means surrounding spaces are neither part of the lookup nor stored. Blank
            ' text leaves without touching the database.
            s21 = ComboBox19.Text.Trim
            If s21 = "" Then Exit Sub
            ' The name is sent as a parameter. The mklfa8 = 1 condition limits the check to rows
            ' that the refresh below also lists.
            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            ' query20, data_adapter20, data_set20 and kk20 are not declared in this method, so
            ' their new values stay in place after it returns.
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", s21)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' kk20 is the last row index, so -1 means no match. If any row matches, the method
            ' does nothing more.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' The last row in mklfa4 order, among rows with mklfa3 = '1', supplies the next
                ' number.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' The next number is that row's mklfa1 plus one, so 41 gives "42". It comes
                    ' from the last row by mklfa4, not from the largest mklfa1. The late-bound
                    ' addition gives a number, which is then stored in the String s2.
                    s2 = data_row1.Item("mklfa1") + 1
                Else
                    ' With no numbered rows, numbering starts at 1.
                    s2 = 1
                End If
                ' s2 is compared as a number and zero-padded to three digits: 7 becomes "007", 42
                ' becomes "042" and 123 stays "123". Padded text sorts in the same order as the
                ' numbers. Above 999 no branch matches, so s3 stays Nothing and New_insert_command
                ' sends it as "".
                If s2 <= 9 Then
                    s3 = "00" & s2
                ElseIf s2 <= 99 Then
                    s3 = "0" & s2
                ElseIf s2 <= 999 Then
                    s3 = s2
                End If
                ' The values are positional, and s2 is converted to Integer for t1. With s2 "42"
                ' and name "Alpha", the thirteenth value is "42 Alpha Alpha". The third and eighth
                ' values are 1, the same value the queries here test mklfa3 and mklfa8 against.
                ' Insert_record101 handles its own errors, so the refresh still runs after a
                ' failed insert.
                Insert_record101("mklfa", s2, s21, 1, s3, 0, "", 1, 1, "", s21, "", s2 & " " & s21 & " " & s21, "", "", "", "", "", "", "", "")
                ' Reloads every row with mklfa8 = 1, sorted by mklfa2, which includes the new row
                ' if it was stored.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ' The items are cleared before refilling so the list is rebuilt rather than
                ' appended to.
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    ' A blank first entry is added only when at least one row comes back; an empty
                    ' result leaves the list empty.
                    If i = 0 Then ComboBox19.Items.Add("")
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                Next i
            End If
        Catch ex As Exception
            ' Any failure in the queries or conversions shows this message and stops. The combo
            ' box may be left cleared or only partly refilled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1128")
        End Try
    End Sub
    ''' <summary>
    ''' Takes twenty values. The Integers t1 and t3 go through CStr, and the others pass through
    ''' unchanged.
    ''' </summary>
    Public Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The argument order must match the target table's column order, because
        ' New_insert_command emits no column list.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10,
                                                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure is only shown in a message box, so a caller such as Mklfa carries on as if
            ' the row exists.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1129")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Takes six values, with Integers in the first and third positions, inserted the same way as
    ''' Insert_record101.
    ''' </summary>
    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The argument order must match the target table's column order, because
        ' New_insert_command emits no column list.
        Dim MSQL As SqlClient.SqlCommand = New_insert_command(table_name, New String() {CStr(t1), t2, CStr(t3), t4, t5, t6}, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            MSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1130")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
