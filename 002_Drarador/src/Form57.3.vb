' Copies rows from the database reached through CSSD into local tables by means of insert helpers,
' and offers two insert routines that build parameterized positional INSERT statements against the
' CSUD connection. The copy routines share class-level state (adapters, data sets, row counters,
' oCmd) and report progress by calling Sppr with the current index and last index, then showing
' ppr on ProgressBar1. mnakla takes its row filter from radio buttons and the public strtdate and
' enddate fields.
Imports System.Data.SqlClient
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    Dim strSQL18 As String
    Public strtdate As String
    Public enddate As String
    Public Sub insert_record_drarador027(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        ' oCmd is shared class state and is replaced on every call. Each call opens its own new
        ' connection.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The statement has no column list, so these values fill the table's columns in declared
        ' order. The table must have exactly 100 columns.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            ' Placeholder names are numbered from 1. For example, index 0 gives "@t1" and index 99
            ' gives "@t100".
            names(i) = "@t" & (i + 1).ToString()
        Next
        ' table_name is placed into the statement text as given, while every value travels as a
        ' parameter. The result looks like "insert into X values ( @t1,@t2,...,@t100)".
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim oCommand As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' Nothing becomes an empty string so that every placeholder has a value. SqlClient
            ' treats a parameter whose Value is Nothing as not supplied.
            oCommand.Parameters.AddWithValue(names(i), If(values(i), String.Empty))
        Next
        Try
            ' Opening inside Try means a connection failure is also reported through the message
            ' box.
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown but not rethrown, so the caller carries on as if the row had been
            ' written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4680")
        Finally
            ' Runs after both success and failure, so the connection opened for this call never
            ' stays open.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as insert_record_drarador027, for a table of 30 columns.
    ''' </summary>
    Public Sub insert_record_drarador029(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        ' Follows the same steps as the 100-value routine, with its own connection and its own
        ' message box title.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            names(i) = "@t" & (i + 1).ToString()
        Next
        ' Builds 30 placeholders, @t1 through @t30.
        Dim strSQL As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim oCommand As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            oCommand.Parameters.AddWithValue(names(i), If(values(i), String.Empty))
        Next
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5428")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub mklfaa()
        Try
            ' The local table is cleared after the source is read, so a failed insert
            ' leaves it partly filled.
            strSQL13 = "select * from mklfa"
            ' The rows are read through CSSD, the connection string that differs from the one used
            ' by the insert routines.
            data_adapter13 = New SqlDataAdapter(strSQL13, CSSD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' Called even when the source returned no rows. mnakla, by contrast, skips the clear
            ' in that case.
            delet_record1("mklfa")
            ' Holds the last row index. An empty result gives -1, so the loop body never runs.
            kk13 = data_set13.Tables(0).Rows.Count() - 1
            For i5 = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i5)
                ' Fields are read by column name mklfa1 to mklfa20 and trimmed. A DBNull field
                ' becomes an empty string.
                insert_record14("mklfa", data_row13("mklfa1").ToString.Trim(), data_row13("mklfa2").ToString.Trim(), data_row13("mklfa3").ToString.Trim(), data_row13("mklfa4").ToString.Trim(), data_row13("mklfa5").ToString.Trim(), data_row13("mklfa6").ToString.Trim(), data_row13("mklfa7").ToString.Trim(), data_row13("mklfa8").ToString.Trim(), data_row13("mklfa9").ToString.Trim(), data_row13("mklfa10").ToString.Trim(), data_row13("mklfa11").ToString.Trim(), data_row13("mklfa12").ToString.Trim(), data_row13("mklfa13").ToString.Trim(), data_row13("mklfa14").ToString.Trim(), data_row13("mklfa15").ToString.Trim(), data_row13("mklfa16").ToString.Trim(), data_row13("mklfa17").ToString.Trim(), data_row13("mklfa18").ToString.Trim(), data_row13("mklfa19").ToString.Trim(), data_row13("mklfa20").ToString.Trim())
                ' Progress is updated after each insert, so the bar reflects rows already written.
                Sppr(i5, kk13)
                ProgressBar1.Value = ppr
            Next i5
            ' Reached only on success. After an exception the bar keeps its last value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4604")
        End Try
    End Sub
    Public Sub mnakla()
        Try
            ' If neither button is checked, strSQL20 keeps whatever statement it held from an
            ' earlier call.
            If (RadioButton18.Checked = True) Then
                strSQL20 = "select * from strmov order by strmov1"
            ElseIf RadioButton19.Checked Then
                strSQL20 = "select * from strmov where strmov9 >= @strtdate and strmov9 <= @enddate order by strmov1"
            End If
            data_adapter20 = New SqlDataAdapter(strSQL20, CSSD)
            ' Parameters are added only in the date-range case, which matches the branch that put
            ' the placeholders into the query.
            If Not RadioButton18.Checked AndAlso RadioButton19.Checked Then
                data_adapter20.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
                data_adapter20.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            End If
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count() - 1
            ' The local table is cleared only when RadioButton23 is checked and at least one row
            ' was read. An empty range therefore leaves existing rows untouched, and when the
            ' button is unchecked the rows are appended.
            If RadioButton23.Checked AndAlso kk20 >= 0 Then
                delet_record1("strmov")
            End If
            For i5 = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i5)
                ' Unlike mklfaa, progress is shown before the row is inserted.
                Sppr(i5, kk20)
                ProgressBar1.Value = ppr
                ' A DBNull field is sent as an empty string. Unlike mklfaa, values are not trimmed.
                insert_record12("strmov", data_row20("strmov1").ToString, data_row20("strmov2").ToString, data_row20("strmov3").ToString, data_row20("strmov4").ToString, data_row20("strmov5").ToString, data_row20("strmov6").ToString, data_row20("strmov7").ToString, data_row20("strmov8").ToString, data_row20("strmov9").ToString, data_row20("strmov10").ToString, data_row20("strmov11").ToString, data_row20("strmov12").ToString, data_row20("strmov13").ToString, data_row20("strmov14").ToString, data_row20("strmov15").ToString, data_row20("strmov16").ToString, data_row20("strmov17").ToString, data_row20("strmov18").ToString, data_row20("strmov19").ToString, data_row20("strmov20").ToString)
            Next i5
            ' Skipped when an exception jumps to the handler, so the bar then stays at its last
            ' value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2517")
        End Try
    End Sub
End Class
