' Handles bills stored in table bill9: it inserts rows through positional parameterized INSERTs,
' deletes a bill together with its linked entries in other tables, moves between bills by number
' through load_fat, and keeps the total and difference labels in step. The insert and delete
' helpers all work through the shared oCmd field; all but delet_record2 give it a new connection
' from CSUD, open it only around one command and close it in Finally. The delete button calls the
' helpers in a fixed order: it checks every row first, then deletes the linked entries, and
' removes the bill9 rows and daily entry only if no linked delete failed. Label10, Label16 and
' Label17 are chained through TextChanged handlers that recompute Label18 and Label20.
Imports System.Data.SqlClient

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by delet_record10 when its command throws, and reset to False by the delete button just
    ''' before its delete loop; the button reads it to decide whether the bill9 and daily rows may
    ''' be removed.
    ''' </summary>
    Private entryDeleteFailed As Boolean

    Sub insert_record_m(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
                         ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, _
                         ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
                         ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        ' Replaces the shared oCmd with one holding a fresh connection; delet_record2 later reuses
        ' whatever connection oCmd holds at that moment.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, _
                                t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        ' table_name is concatenated into the SQL text while the values go through parameters; the
        ' loop yields "insert into X values ( @p0,@p1,...,@p32)", with a comma before every name
        ' but the first.
        Dim s1 As String = "insert into " & table_name & " values ( "
        For k As Integer = 0 To vals.Length - 1
            If k > 0 Then s1 &= ","
            s1 &= "@p" & k
        Next
        s1 &= ")"
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            ' A Nothing value is sent as an empty string rather than as NULL.
            myCommand.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller is not told the insert failed; the
            ' code in the title tells which helper raised it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1749")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Sub insert_record_bn(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
              ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, _
              ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
              ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, _
              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, _
              ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, _
              ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, _
              ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, _
              ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, _
                                t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, _
                                t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, _
                                t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, _
                                t66, t67, t68, t69, t70, t71, t72, t73, t74}
        Dim s1 As String = "insert into " & table_name & " values ( "
        For k As Integer = 0 To vals.Length - 1
            If k > 0 Then s1 &= ","
            s1 &= "@p" & k
        Next
        s1 &= ")"
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            myCommand.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2077")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Sub insert_record_bill9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
              ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, _
              ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
              ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, _
              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, _
              ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, _
              ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, _
              ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, _
              ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, _
                                t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, _
                                t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, _
                                t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, _
                                t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78}
        Dim s1 As String = "insert into " & table_name & " values ( "
        For k As Integer = 0 To vals.Length - 1
            If k > 0 Then s1 &= ","
            s1 &= "@p" & k
        Next
        s1 &= ")"
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            myCommand.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2076")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for six values. t1 and t3 are Integers turned into text by CStr (5 becomes
    ''' "5"), so all six parameters are sent as strings and the server converts them to the column
    ''' types.
    ''' </summary>
    Sub insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, _
                         ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6}
        Dim s1 As String = "insert into " & table_name & " values ( "
        For k As Integer = 0 To vals.Length - 1
            If k > 0 Then s1 &= ","
            s1 &= "@p" & k
        Next
        s1 &= ")"
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            myCommand.Parameters.AddWithValue("@p" & k, If(vals(k), ""))
        Next

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2075")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the bill whose number is typed in ToolStripTextBox1, together with its linked
    ''' entries. The steps run in this order: demo check, uc14 permission, confirmation, load every
    ''' bill9 row for the number, check item names, delete the linked rows, then the bill9 rows and
    ''' daily entry. The number is sent in two forms: Modify_num(Val(text)) for bill901, and
    ''' CStr(Val(text)) for bnumber in the linked tables, so typed text " 12 " gives "12" for
    ''' bnumber.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' When demo1 is 1, c_dem is called with "bill9"; a tajw of "d" then brings GroupBox23
            ' to the front, disables ToolStripButton2, ToolStripButton11 and this button, and
            ' leaves without deleting.
            If demo1 = 1 Then
                c_dem("bill9")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton11.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If
            ' A uc14 of "0" blocks deletion with a message; any other value lets it continue.
            If uc14 = "0" Then
                MsgBox("أنت لا تملك صلاحية حذف فاتورة تصنيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            If MessageBox.Show("هل حذف الفاتورة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' Val reads only the leading number, so "12abc" gives 12; the number is formatted by
            ' Modify_num before being quoted into the SQL text.
            strSQL1 = "select * from bill9 where bill901 ='" & Modify_num(Val(Me.ToolStripTextBox1.Text.Trim)) & "'"
            Me.data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            Me.data_set1 = New DataSet
            Me.data_adapter1.Fill(Me.data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' With no matching rows, nothing is deleted and no message is shown.
            If kk1 >= 0 Then
                ' This first pass only checks names: for the two row kinds whose item name is in
                ' bill910 or bill926, Get_t(...,2) returning Nothing aborts before any delete has
                ' run.
                For i = 0 To kk1
                    Me.data_row1 = Me.data_set1.Tables(0).Rows(i)
                    If (Me.data_row1.Item("bill933").ToString = "أولية" AndAlso Get_t(data_row1.Item("bill910").ToString, 2) = Nothing) _
                        OrElse (Me.data_row1.Item("bill933").ToString = "مصنعة" AndAlso Get_t(data_row1.Item("bill926").ToString, 2) = Nothing) Then
                        MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه") : Exit Sub
                    End If
                Next
                ' Reset here so that only failures from this run's delet_record10 calls count.
                entryDeleteFailed = False
                For i = 0 To kk1
                    Me.data_row1 = Me.data_set1.Tables(0).Rows(i)
                    ' The row kind in bill933 picks the column that names the linked table and the
                    ' bkind text its entries carry; rows of any other kind are skipped.
                    If Me.data_row1.Item("bill933").ToString = "أولية" Then
                        name2 = Get_t(data_row1.Item("bill910").ToString, 2)
                        ' Names are checked for every row before any delete, so this return is not
                        ' reached after earlier deletes. Each delete opens its own connection and
                        ' there is no transaction.
                        If name2 = Nothing Then
                            MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه") : Exit Sub
                        End If
                        delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "تصنيع إخراج")
                    ElseIf Me.data_row1.Item("bill933").ToString = "كلفة" Then
                        ' The bill919 value is passed through Modify_table three times and the
                        ' result is used as the table name; an empty result skips the delete.
                        name2 = Modify_table(Me.data_row1.Item("bill919").ToString)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        If name2 <> "" Then delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "فاتورة تصنيع")
                    ElseIf Me.data_row1.Item("bill933").ToString = "مخصص" Then
                        name2 = Modify_table(Me.data_row1.Item("bill924").ToString)
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        If name2 <> "" Then delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "فاتورة تصنيع")
                    ElseIf Me.data_row1.Item("bill933").ToString = "مصنعة" Then
                        name2 = Get_t(data_row1.Item("bill926").ToString, 2)
                        If name2 = Nothing Then
                            MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه") : Exit Sub
                        End If
                        delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "تصنيع إدخال")
                    End If
                Next
                ' After the loop, data_row1 is the last row, so bill902 and bill903 are read from
                ' it; unlike in the loop, these two names are not checked for empty.
                name2 = Modify_table(Me.data_row1.Item("bill902").ToString)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "فاتورة تصنيع")
                name2 = Modify_table(Me.data_row1.Item("bill903").ToString)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                delet_record10(name2, "bnumber", CStr(Val(Me.ToolStripTextBox1.Text.Trim)), "bkind", "فاتورة تصنيع")

                ' Any delet_record10 failure stops here and leaves bill9 and daily untouched, so
                ' the bill stays listed; linked deletes that already ran are not undone.
                If entryDeleteFailed Then Exit Sub
                ' delet_record20 puts a fresh connection on oCmd, and delet_record2 on the next
                ' line reuses that connection.
                delet_record20("bill9", "bill901", Modify_num(Val(Me.ToolStripTextBox1.Text.Trim)))
                ' The daily entry is matched by text built from now_number_bill, not from the
                ' value in the text box.
                delet_record2("daily", "bkind", "فاتورة تصنيع " & CStr(now_number_bill))
                MsgBox("لقد تم حذف الفاتورة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Writes the numeric form back ("0012" becomes "12") and reloads through the Leave
                ' handler so the form shows the deleted number's state.
                Me.ToolStripTextBox1.Text = Val(Me.ToolStripTextBox1.Text.Trim)
                Call ToolStripTextBox1_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2080")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2. It creates no connection of its own
    ''' and uses oCmd.Connection as the previous helper left it, so it must follow a call that set
    ''' one, such as delet_record20. Table and column names are concatenated into the SQL; only the
    ''' value is a parameter.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim s1 As String = "delete from " & table_name & " where " & t1 & " = @v1"
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@v1", If(t2, ""))

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2085")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes rows where t1 = t2 and t3 = t4, for example bnumber = "12" and bkind = the row
    ''' kind's text; it is the only helper that records a failure in entryDeleteFailed.
    ''' </summary>
    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim s1 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 "
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@v1", If(t2, ""))
        myCommand.Parameters.AddWithValue("@v2", If(t4, ""))

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            entryDeleteFailed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2081")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes rows where t1 = t2, using its own fresh connection on oCmd; errors are shown to the
    ''' user and not reported to the caller.
    ''' </summary>
    Sub delet_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim s1 As String = "delete from " & table_name & " where " & t1 & " = @v1 "
        Dim myCommand As New SqlClient.SqlCommand(s1, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@v1", If(t2, ""))

        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2082")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    Private Sub Label10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label10.Click

    End Sub

    ''' <summary>
    ''' Copying Label10 into Label17 raises Label17_TextChanged, which recomputes Label18 and
    ''' Label20.
    ''' </summary>
    Private Sub Label10_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label10.TextChanged
        Me.Label17.Text = Me.Label10.Text
    End Sub

    ''' <summary>
    ''' Pressing Enter loads the typed bill the same way leaving the box does; Nothing is passed as
    ''' the event args, which the Leave handler does not use.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ToolStripTextBox1_Leave(sender, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Val turns the text into a number before load_fat, so empty or non-numeric text gives 0.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        Try
            Call load_fat(Val(Me.ToolStripTextBox1.Text.Trim))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2005")
        End Try
    End Sub


    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Loads bill number 1.
        Call load_fat(1)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Loads the number one below the typed value (5 loads 4); the result is passed to load_fat
        ' as computed.
        Call load_fat(Val(Me.ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Moves to the next bill only while that does not pass the last one. Every bill9 row is read
    ''' sorted by bill901 and the last row's bill901 becomes lastID; with 7 typed and lastID 9, bill
    ''' 8 loads, and with 9 typed nothing happens. With an empty table, lastID keeps its earlier
    ''' value.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        strSQL1 = "select * from bill9 order by bill901"
        Me.data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        Me.data_set1 = New DataSet
        Me.data_adapter1.Fill(Me.data_set1)

        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            Me.data_row1 = Me.data_set1.Tables(0).Rows(kk1)
            Me.lastID = Me.data_row1.Item("bill901")
        End If
        If Me.lastID >= Val(Me.ToolStripTextBox1.Text.Trim) + 1 Then
            Call load_fat(Val(Me.ToolStripTextBox1.Text.Trim) + 1)

        End If

    End Sub

    ''' <summary>
    ''' Loads the bill whose bill901 sorts last, found the same way as in ToolStripButton8_Click;
    ''' with no rows, lastID keeps whatever it held before.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        strSQL1 = "select * from bill9 order by bill901"
        Me.data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        Me.data_set1 = New DataSet
        Me.data_adapter1.Fill(Me.data_set1)

        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            Me.data_row1 = Me.data_set1.Tables(0).Rows(kk1)
            Me.lastID = Me.data_row1.Item("bill901")
        End If
        Call load_fat(Val(Me.lastID))

    End Sub

    ''' <summary>
    ''' Label16 minus Label17 relies on implicit string-to-number conversion. A positive difference
    ''' goes to Label18 with Label20 set to 0, and a negative one goes to Label20 with its minus
    ''' sign; 150 - 100 puts 50 in Label18, 100 - 150 puts -50 in Label20, and zero goes to both.
    ''' Values are formatted with countn.
    ''' </summary>
    Private Sub Label16_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label16.TextChanged
        Dim dod As Decimal
        dod = Label16.Text - Label17.Text
        If dod > 0 Then
            Me.Label18.Text = dod.ToString(countn)
            Me.Label20.Text = 0
        ElseIf dod < 0 Then
            Me.Label18.Text = 0
            Me.Label20.Text = dod.ToString(countn)
        ElseIf dod = 0 Then
            Me.Label18.Text = dod.ToString(countn)
            Me.Label20.Text = dod.ToString(countn)
        End If
    End Sub

    Private Sub Label17_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Label17.TextChanged
        ' When lodd1 is 1, this change resets both labels to 0; setting them raises their
        ' TextChanged handlers again, and lodd1 is cleared afterwards so later changes are not
        ' reset.
        If Me.lodd1 = 1 Then
            Me.Label16.Text = 0
            Me.Label17.Text = 0
            Me.lodd1 = 0
        End If
        ' Same split as in Label16_TextChanged, but with explicit Decimal conversions; non-numeric
        ' label text throws here.
        Dim nums2 As Decimal = CType(Label16.Text, Decimal)
        Dim nums1 As Decimal = CType(Me.Label17.Text, Decimal)
        Dim dod As Decimal
        dod = nums2 - nums1
        If dod > 0 Then
            Me.Label18.Text = dod.ToString(countn)
            Me.Label20.Text = 0
        ElseIf dod < 0 Then
            Me.Label18.Text = 0
            Me.Label20.Text = dod.ToString(countn)
        ElseIf dod = 0 Then
            Me.Label18.Text = dod.ToString(countn)
            Me.Label20.Text = dod.ToString(countn)
        End If
    End Sub

    ''' <summary>
    ''' On entering a cell, the current row is clamped: a negative column 2 becomes 1, negative
    ''' columns 4 and 5 become 0, and an empty column 6 takes ComboBox1's text. Column 5 is then
    ''' summed over every row into Label15.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Dim dorw As Integer
            Dim drd As Integer = Me.DataGridView1.CurrentRow.Index : dorw = drd.ToString()
            If Val(DataGridView1.Item(2, dorw).Value) < 0 Then
                DataGridView1.Item(2, dorw).Value = 1
            End If
            If Val(DataGridView1.Item(4, dorw).Value) < 0 Then
                DataGridView1.Item(4, dorw).Value = 0
            End If
            If Val(DataGridView1.Item(5, dorw).Value) < 0 Then
                DataGridView1.Item(5, dorw).Value = 0
            End If

            If CStr(DataGridView1.Item(6, dorw).Value) = "" Then
                DataGridView1.Item(6, dorw).Value = Me.ComboBox1.Text
            End If
            Dim rowcour As Integer
            drd = Me.DataGridView1.RowCount : rowcour = drd.ToString
            Dim sum As Decimal = 0
            ' Val of an empty or Nothing cell is 0, so blank rows, the new-row line included, add
            ' nothing; 10.5 and 4 give 14.5.
            For i = 0 To rowcour - 1
                sum += Val(DataGridView1.Item(5, i).Value)
            Next
            ' Format with count rounds the sum as text, which is then converted back to Decimal;
            ' assigning Nothing to a Decimal gives 0, so a zero total shows as "0".
            If sum <> 0 Then
                sum = Format(sum, count)
            Else
                sum = Nothing
            End If

            Me.Label15.Text = CStr(sum)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2182")
        End Try
    End Sub

End Class
