' Handles part of an import-invoice form: deleting an invoice from the tables it touched, looking
' up a currency value, and balancing two amounts shown in labels. Every insert and delete helper
' here puts a new SqlConnection built from CSUD on the shared oCmd field. Each one opens the
' connection inside a Try and closes it in Finally, and reports any failure only through a message
' box, so callers carry on after a failed statement. Table and column names pass through
' QuoteIdentifier, while every value goes in as a parameter. The delete button first reads the
' drarador006 rows for the current invoice and uses their fields to choose which tables to clear,
' then removes the drarador006 rows and the daily entries. The two label handlers share one
' calculation and refresh four labels whenever either input label changes.
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the delete handler to a table name built from the last drarador006 row's taa55 field,
    ''' or from a fixed name when that field is empty; as a field it keeps that value after the
    ''' handler returns.
    ''' </summary>
    Public name6 As String
    ''' <summary>
    ''' Inserts one row of 34 values into table_name by position, with no column list. The table
    ''' must therefore have exactly 34 columns, in the order the arguments arrive. Every value is
    ''' sent as a string parameter.
    ''' </summary>
    Sub Insert_record9(ByVal table_name As String, ByVal t1 As String,
                       ByVal t2 As String, ByVal t3 As String,
                       ByVal t4 As String, ByVal t5 As String,
                       ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        ' oCmd is shared by every helper and each call replaces it; only its Connection is used,
        ' by cmd6 below.
        oCmd = New SqlClient.SqlCommand() With {.Connection = New SqlClient.SqlConnection(CSUD)}
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        ' Range(1, n) joined with ",@p" and prefixed with "@p" names one placeholder per value;
        ' for n = 3 this gives "insert into [t] values ( @p1,@p2,@p3)".
        Dim strexc = "insert into " & QuoteIdentifier(table_name) & " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"

        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            ' Parameter @p(i+1) carries values(i), so the placeholders and values line up; a
            ' Nothing argument is sent as an empty string, not as NULL.
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            ' Open sits inside the Try so that a connection failure is reported the same way as a
            ' failing insert, and the Finally close runs in both cases.
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception ends here after the message box, so the caller cannot tell whether the
            ' row was written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5031")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The same positional insert as Insert_record9, but for a table of 33 columns and with its own
    ''' code in the message title.
    ''' </summary>
    Public Sub insert_record144(ByVal table_name As String, ByVal t1 As String,
                            ByVal t2 As String, ByVal t3 As String,
                            ByVal t4 As String, ByVal t5 As String,
                            ByVal t6 As String, ByVal t7 As String,
                            ByVal t8 As String, ByVal t9 As String,
                            ByVal t10 As String, ByVal t11 As String,
                            ByVal t12 As String, ByVal t13 As String,
                            ByVal t14 As String, ByVal t15 As String, ByVal t16 As String,
                            ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim strexc = "insert into " & QuoteIdentifier(table_name) & " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"
        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2359")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Positional insert of 74 string values, built and run in the same steps as Insert_record9.
    ''' </summary>
    Sub insert_record_bn(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                  t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
                  t71, t72, t73, t74}
        Dim strexc = "insert into " & QuoteIdentifier(table_name) &
        " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"

        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2358")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Another 33-column positional insert; its steps match insert_record144 apart from the message
    ''' title code.
    ''' </summary>
    Public Sub insert_record_m(ByVal table_name As String, ByVal t1 As String,
                          ByVal t2 As String, ByVal t3 As String,
                         ByVal t4 As String, ByVal t5 As String,
                         ByVal t6 As String, ByVal t7 As String,
                         ByVal t8 As String, ByVal t9 As String,
                         ByVal t10 As String, ByVal t11 As String,
                         ByVal t12 As String, ByVal t13 As String,
                         ByVal t14 As String, ByVal t15 As String,
                         ByVal t16 As String, ByVal t17 As String,
                         ByVal t18 As String, ByVal t19 As String,
                         ByVal t20 As String, ByVal t21 As String,
                         ByVal t22 As String, ByVal t23 As String,
                         ByVal t24 As String, ByVal t25 As String,
                         ByVal t26 As String, ByVal t27 As String,
                         ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                         t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                         t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                         t31, t32, t33}
        Dim strexc = "insert into " & QuoteIdentifier(table_name) &
                " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"
        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2357")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Positional insert of 60 values; table_name is not checked, so any table with 60 columns in
    ''' matching order accepts it.
    ''' </summary>
    Public Sub insert_record_drarador006(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                         t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                         t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                         t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                         t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
                         t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
        Dim strexc = "insert into " & QuoteIdentifier(table_name) &
                            " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"
        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2356")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six-column insert whose first and third values arrive as integers.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' CStr turns the two integers into text so that all six values fit one String array; they
        ' are therefore sent as string parameters.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        Dim strexc = "insert into " & QuoteIdentifier(table_name) &
                            " values ( @p" & String.Join(",@p", Enumerable.Range(1, values.Length)) & ")"
        Dim cmd6 As New SqlClient.SqlCommand(strexc, oCmd.Connection)
        For i = 0 To values.Length - 1
            cmd6.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd6.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2355")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals value t2 and whose column t3 equals
    ''' value t4. Odd arguments are column names and even ones are values. When no row matches,
    ''' nothing is deleted and no error is shown.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sttr As String
        ' With t1 = "bnumber" and t3 = "bkind", the text becomes "delete from [name] where
        ' [bnumber] = @v2 and [bkind] = @v4 ".
        sttr = "delete from " & QuoteIdentifier(table_name) & " where " & QuoteIdentifier(t1) & " = @v2 and " & QuoteIdentifier(t3) & " = @v4 "
        Dim cmd5 As New SqlClient.SqlCommand(sttr, oCmd.Connection)
        cmd5.Parameters.AddWithValue("@v2", If(t2, ""))
        cmd5.Parameters.AddWithValue("@v4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2406")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the import invoice held in now_number_bill77, but only after the user answers Yes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' Any answer other than Yes, including closing the box, leaves before anything is
            ' logged or deleted.
            If MessageBox.Show("هل تريد بالتأكيد حذف هذه الفاتورة ؟", "حذف فاتورة", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            ' The user-log row is written before any delete runs, so it records the attempt even
            ' if later deletes fail.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فواتير استيراد وتكليف", "Import invoice and costs", reselw, rsbar, now_number_bill77, Drarador_PC_Name, Drarador_IP_Address, Module12.tarkhname, "", "", "", "", "", "", "", "", "", "")
            Dim name As String
            strSQL1 = "select * from drarador006 where taa01 = @taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' The invoice number passes through Modify_num here and in the final drarador006
            ' deletes, while the other tables are matched on the raw now_number_bill77.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(now_number_bill77) & "")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' With no drarador006 rows nothing is deleted, yet the success message below still shows
            ' and the log entry written above stays.
            If kk1 >= 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' The taa45 value chooses the table for each row's lines. For "ادخال" the name
                    ' comes from Get_t on taa28; for "اضافات" it comes from taa26 passed through
                    ' Modify_table three times. Rows with any other taa45 value are skipped.
                    If data_row1("taa45").ToString = "ادخال" Then
                        name = Get_t(data_row1("taa28").ToString, 3)
                        ' Each delete handles its own errors, so a failing table shows a message
                        ' and the loop moves on to the next row.
                        delet_record10(name, "bnumber", now_number_bill77, "bkind", "فاتورة استيراد")
                    ElseIf data_row1("taa45").ToString = "اضافات" Then
                        name = Modify_table(data_row1("taa26"))
                        name = Modify_table(name)
                        name = Modify_table(name)
                        delet_record10(name, "bnumber", now_number_bill77, "bkind", "فاتورة استيراد")
                    End If
                Next
                Dim name2 As String
                Dim name4 As String
                Dim name5 As String
                ' The header fields below are read from data_row1 as the loop left it, which is
                ' the last drarador006 row returned for this invoice.
                If data_row1("taa12") <> "" Then
                    name2 = Modify_table(data_row1("taa12"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                Else
                    name2 = Modify_table(paybox)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                End If
                ' taa02 has no fallback, so an empty field leaves name empty and its deletes below
                ' are skipped.
                If data_row1("taa02") <> "" Then
                    name = Modify_table(data_row1("taa02"))
                    name = Modify_table(name)
                    name = Modify_table(name)
                Else
                    name = ""
                End If
                If data_row1("taa54") <> "" Then
                    name4 = Modify_table(data_row1("taa54"))
                    name4 = Modify_table(name4)
                    name4 = Modify_table(name4)
                Else
                    name4 = Modify_table("الحسم التجاري -906")
                    name4 = Modify_table(name4)
                    name4 = Modify_table(name4)
                End If
                ' taa53 and taa55 share the same default. When both are empty, name5 and name6 are
                ' built from one name, and the second pair of deletes then finds no rows left.
                If data_row1("taa53") <> "" Then
                    name5 = Modify_table(data_row1("taa53"))
                    name5 = Modify_table(name5)
                    name5 = Modify_table(name5)
                Else
                    name5 = Modify_table("مشتريات901")
                    name5 = Modify_table(name5)
                    name5 = Modify_table(name5)
                End If
                If data_row1("taa55") <> "" Then
                    name6 = Modify_table(data_row1("taa55"))
                    name6 = Modify_table(name6)
                    name6 = Modify_table(name6)
                Else
                    name6 = Modify_table("مشتريات901")
                    name6 = Modify_table(name6)
                    name6 = Modify_table(name6)
                End If
                If name <> "" Then
                    ' Each table is cleared for both bkind values, the one ending in نقدي and the
                    ' one ending in آجل, so the rows go whichever kind was saved; a kind with no
                    ' rows deletes nothing.
                    delet_record89(name, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد نقدي")
                    delet_record89(name, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد آجل")
                End If
                ' name2, name4, name5 and name6 are always set by the branches above, so these
                ' deletes run without a check.
                delet_record89(name2, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد نقدي")
                delet_record89(name2, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد آجل")
                delet_record89(name4, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد نقدي")
                delet_record89(name4, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد آجل")
                delet_record89(name5, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد نقدي")
                delet_record89(name5, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد آجل")
                delet_record89(name6, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد نقدي")
                delet_record89(name6, "bnumber", now_number_bill77, "orderz", now_orderz, "bkind", "استيراد آجل")
                ' The drarador006 rows are deleted after the other tables because every table name
                ' used above was read from them into data_set1 first.
                delet_record89("drarador006", "taa01", Modify_num(now_number_bill77), "taa46", now_orderz, "taa09", "نقدي")
                ' Both taa09 values are tried, in the same way as the two bkind values above.
                delet_record89("drarador006", "taa01", Modify_num(now_number_bill77), "taa46", now_orderz, "taa09", "آجل")
                'توزيع القيود
                Delet_record90("daily", "daily7", "i15", "daily8", now_number_bill77)
                'توزيع القيود
                Delet_record90("daily", "daily7", "i15", "daily8", now_number_bill77)
            End If
            ' This message shows whenever the Try reaches it, even when a helper delete has
            ' already reported its own error.
            MsgBox("لقد تم حذف الفاتورة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ' Reruns the ToolStripTextBox1_Leave handler with this click's sender and arguments
            ' once the deletes are done.
            ToolStripTextBox1_Leave(sender, e)
            Exit Sub
        Catch ex As Exception
            ' Only exceptions that escape the called code arrive here; the delete helpers catch
            ' their own.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2365")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name that match three column/value pairs: t1 with t2, t3 with t4,
    ''' and t5 with t6.
    ''' </summary>
    Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim sttr As String
        ' A row is deleted when all three pairs match.
        sttr = "delete from " & QuoteIdentifier(table_name) & " where " & QuoteIdentifier(t1) & " = @v2 and " & QuoteIdentifier(t3) & " = @v4 and " & QuoteIdentifier(t5) & " = @v6"
        Dim cmd5 As New SqlClient.SqlCommand(sttr, oCmd.Connection)
        cmd5.Parameters.AddWithValue("@v2", If(t2, ""))
        cmd5.Parameters.AddWithValue("@v4", If(t4, ""))
        ' A Nothing value becomes an empty string, so that pair matches only empty text and never
        ' a NULL column.
        cmd5.Parameters.AddWithValue("@v6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2364")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any "]" inside it, so "a]b" becomes "[a]]b]" and
    ''' SQL Server reads it as one identifier. A Nothing name is treated as empty.
    ''' </summary>
    Private Shared Function QuoteIdentifier(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Copies the chosen currency name into Label26 and puts that currency's cnumber into TextBox6.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label26.Text = ComboBox3.Text
        Try
            strSQL = "select * from currency where cname = @cname"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            If kk >= 0 Then
                ' If several currency rows share the name, the last one returned wins, because kk
                ' points at the final row.
                data_row = data_set.Tables(0).Rows(kk)
                TextBox6.Text = data_row("cnumber")
            Else
                ' A name with no matching row sets TextBox6 to 1; a failed lookup shows a message
                ' and leaves TextBox6 as it was.
                TextBox6.Text = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2369")
        End Try
    End Sub

    ''' <summary>
    ''' Balances the amounts in Label15 and Label10. The gap between them goes into Label34 or
    ''' Label33, and Label32 and Label30 show each side after the gap is added.
    ''' </summary>
    Private Sub Label15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.TextChanged
        Dim sum As Decimal
        Dim sum1 As Decimal
        Dim sum2 As Decimal
        Dim c As Decimal
        Dim b As Decimal
        Dim b1 As Decimal
        Dim b2 As Decimal
        Try
            ' If either label is not numeric, both c and b fall to zero (Nothing for Decimal), so
            ' all four output labels show 0 rather than one side alone.
            c = New Decimal(CDbl(Label15.Text))
            b = New Decimal(CDbl(Label10.Text))
        Catch
            c = Nothing
            b = Nothing
        End Try
        sum = c - b
        ' For c = 100 and b = 130, sum is -30: Label34 gets 30 and Label33 gets 0. Below, Label32
        ' = 100 + 30 = 130 and Label30 = 130 + 0 = 130, so both totals end equal to the larger
        ' amount.
        If sum < 0 Then
            ' The gap is formatted with countn and turned back into a Double, so the label holds
            ' the number as that format rounds it.
            Label34.Text = CDbl(Format(Math.Abs(sum), countn))
            Label33.Text = 0
        ElseIf sum = 0 Then
            Label34.Text = 0
            Label33.Text = 0
        ElseIf sum > 0 Then
            Label33.Text = CDbl(Format(Math.Abs(sum), countn))
            Label34.Text = 0
        End If
        ' The totals are read back from the label text, so they use the rounded gap rather than
        ' the exact sum.
        b1 = Label34.Text
        b2 = Label33.Text
        sum1 = c + b1
        sum2 = b + b2
        Label32.Text = CDbl(sum1.ToString(countn))
        Label30.Text = CDbl(sum2.ToString(countn))
    End Sub

    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label10.TextChanged
        ' This repeats Label15_TextChanged. Changes to one handler need the same change in the
        ' other.
        Dim c As Decimal
        Dim b As Decimal
        Try
            c = New Decimal(CDbl(Label15.Text))
            b = New Decimal(CDbl(Label10.Text))
        Catch
            c = Nothing
            b = Nothing
        End Try
        Dim sum As Decimal = c - b
        If sum < 0 Then
            ' Writing Label34 or Label33 does not start either handler again, because only Label15
            ' and Label10 are handled.
            Label34.Text = CDbl(Format(Math.Abs(sum), countn))
            Label33.Text = 0
        ElseIf sum = 0 Then
            Label34.Text = 0
            Label33.Text = 0
        ElseIf sum > 0 Then
            Label33.Text = CDbl(Format(Math.Abs(sum), countn))
            Label34.Text = 0
        End If
        ' The label text goes back to Decimal with the current culture, the same culture CDbl used
        ' when it wrote the text.
        Dim b1 As Decimal = Label34.Text
        Dim b2 As Decimal = Label33.Text
        Dim sum1 As Decimal = c + b1
        Dim sum2 As Decimal = b + b2
        Label32.Text = CDbl(sum1.ToString(countn))
        Label30.Text = CDbl(sum2.ToString(countn))
    End Sub
End Class
