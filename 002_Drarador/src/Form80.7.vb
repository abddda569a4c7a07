' Part of Form80, handling opening-stock invoices kept in bill5. The helpers build parameterised
' insert and delete commands, each on its own short-lived connection. The navigation buttons work
' out an invoice number, put it in ToolStripTextBox1 and then call ToolStripTextBox1_Leave. The
' delete button removes one invoice from its item tables, the journal and bill5, in a fixed order.
' ListBox12 inside GroupBox14 serves as a picker for either units or stores; the grid's current
' column decides which list it holds and which cell the choice goes to. Handlers reuse form fields
' such as oCmd, data_adapter1, data_set1, kk1 and data_row1, so each one refills them before
' reading them.
Imports System.Data.SqlClient
Imports System
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports System.Globalization.CultureInfo
Imports DevComponents.DotNetBar.Controls.TextBoxX
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

#Region "InsertBill8"
    ''' <summary>
    ''' Inserts one row of 74 values by position, with no column list, so the target table must have
    ''' exactly 74 columns in the same order as t1 to t74. Each Nothing argument is stored as an
    ''' empty string. An error is shown in a message box and not rethrown, so the caller cannot tell
    ''' that the insert failed. The connection is closed in Finally in every case.
    ''' </summary>
    Public Sub Insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        ' Insert into the database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74}
        ' Builds the placeholder names from the array length, so the SQL and the parameters always
        ' agree. For n = 0 the name is "@t1", and for n = 73 it is "@t74".
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@t" & (n + 1)
        Next
        Dim SqlQuery As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ' Only the connection of the shared oCmd field is used; the command that runs is this
        ' local one.
        Dim salesCommand As SqlCommand = New SqlCommand(SqlQuery, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            salesCommand.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            salesCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1392")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region
#Region "InsertBill11"
    ''' <summary>
    ''' Same as Insert_record, but for 78 positional values, so the target table needs 78 columns in
    ''' that order.
    ''' </summary>
    Public Sub Insert_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String)
        ' Insert into the database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78}
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@t" & (n + 1)
        Next
        Dim SqlQuery As String = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        Dim salesCommand As SqlCommand = New SqlCommand(SqlQuery, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            salesCommand.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            salesCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1390")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region
#Region "InsertBill111"
    ''' <summary>
    ''' Inserts a six-column row. The two Integer arguments go in through CStr, so every parameter
    ''' is bound as a string; for example, t1 = 7 is sent as "7".
    ''' </summary>
    Public Sub Insert_record111(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        ' Insert into the database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim SqlQuery As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim salesCommand As SqlCommand = New SqlCommand(SqlQuery, oCmd.Connection)
        salesCommand.Parameters.AddWithValue("@t1", CStr(t1))
        salesCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        salesCommand.Parameters.AddWithValue("@t3", CStr(t3))
        salesCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        salesCommand.Parameters.AddWithValue("@t5", If(t5, ""))
        salesCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            salesCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2195")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Sets new_number to one more than the highest bnumber in table_name. If the highest is 41,
    ''' new_number becomes 42. On an empty table it becomes 1. If the query fails, the error is
    ''' shown and new_number keeps whatever value it already had.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try
            ' Sorting descending and taking the top 1 leaves at most one row, so kk1 is either -1
            ' (empty table) or 0.
            strSQL1 = "select top 1 * from " & table_name & " order by bnumber DESC"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                new_number = 1
            Else
                data_row1 = data_set1.Tables(0).Rows(kk1)
                new_number = CInt(data_row1("bnumber"))
                new_number = new_number + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2193")
        End Try
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Label30 follows the ComboBox7 text each time the selection changes.
        Label30.Text = ComboBox7.Text
    End Sub


    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' Opens a new, non-modal Form59 on every click, so repeated clicks open more windows.
        Dim fm59 As New Form59
        fm59.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        ' Jumps to the first invoice by setting the number to 1, then calls the Leave handler with
        ' that number in the box.
        ToolStripTextBox1.Text = 1
        ToolStripTextBox1_Leave(sender, e)

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Steps back by one but never below 1. For "5" the box becomes 4. For "1" the result 0 is
        ' not above 0, so the box stays 1. Text that is not a number reads as 0 through Val, which
        ' also gives 1.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
        Else
            ToolStripTextBox1.Text = 1
        End If

        ToolStripTextBox1_Leave(sender, e)

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' Loads every bill5 row in bnumber order, so the last row holds the highest invoice
        ' number. lastID is set to that number, or to 1 when the table is empty.
        strSQL1 = "select * from bill5 order by bnumber"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)

        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If

        ' Steps forward by one but never past the last invoice. With lastID = 10, "3" becomes 4,
        ' while "9" or anything higher becomes 10.
        If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
            ToolStripTextBox1.Text = lastID
        Else
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
        End If

        ToolStripTextBox1_Leave(sender, e)

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Finds the highest bnumber the same way as the next button and jumps straight to it; with
        ' no rows it jumps to 1.
        strSQL1 = "select * from bill5 order by bnumber"
        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)

        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bnumber"))
        Else
            lastID = 1
        End If

        ToolStripTextBox1.Text = lastID
        ToolStripTextBox1_Leave(sender, e)

    End Sub




    ''' <summary>
    ''' Deletes the opening-stock invoice shown in ToolStripTextBox1. The order is: the item tables
    ''' named by each bill5 row, then the table from ComboBox4, then the "daily" journal rows, and
    ''' the bill5 rows last. bill5 goes last because its rows were already loaded into data_set89
    ''' and supply the item codes for the loop. Delet_record89 reports its error and rethrows, so a
    ''' failed step stops the steps after it. Delet_record1 reports its error and returns.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' prossss1 stays 1 while the delete runs and is reset to 0 in Finally, even when the
            ' user cancels or an error occurs.
            prossss1 = 1
            If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", _
                      MessageBoxButtons.OKCancel, _
                      MessageBoxIcon.Information, _
                      MessageBoxDefaultButton.Button1, _
                      MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "ٍDelete", "فواتير بضاعة اول مدة", "Beginning inventory invoice", reselw, rsbar, now_number_bill80, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            now_number_bill80 = Val(ToolStripTextBox1.Text.Trim)
            Dim mtyp = "أول مدة"
            Dim u_name2 As String
            Dim u_name1 As String = Nothing
            strSQL89 = "select * from bill5 where bnumber = @bnumber "

            data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
            ' Modify_num is applied to the number here and again at the final bill5 delete, so
            ' both steps match the same rows.
            data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(now_number_bill80), ""))
            data_set89 = New DataSet
            data_adapter89.Fill(data_set89)


            ' kk89 is the index of the last bill5 row for this invoice; -1 means nothing matched,
            ' and every delete step is then skipped.
            kk89 = data_set89.Tables(0).Rows.Count - 1

            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)

                ' Both table names, from ComboBox7 and from ComboBox4, are worked out before the
                ' first delete runs.
                Dim u_name12 As String = Modify_table(ComboBox7.Text)
                u_name12 = Modify_table(u_name12)
                u_name12 = Modify_table(u_name12)
                Dim u_name12567 As String = Modify_table(ComboBox4.Text.Trim)
                u_name12567 = Modify_table(u_name12567)
                u_name12567 = Modify_table(u_name12567)


                ' The first delete works on the ComboBox7 table, matching this invoice number and
                ' the opening-stock kind.
                Delet_record89(u_name12, "bnumber", now_number_bill80, "bkind", mtyp)
                ' Goes through each bill5 line of the invoice. Each line's bill8 value is looked
                ' up in treetable1 to find the item table that the line affects.
                For i As Integer = 0 To kk89
                    data_row89 = data_set89.Tables(0).Rows(i)

                    u_name2 = data_row89.Item("bill8")
                    strSQL12 = "select * from treetable1 where mnumber = @mat or trem10 = @mat or trem10 = @mat"
                    data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                    data_adapter12.SelectCommand.Parameters.AddWithValue("@mat", If(u_name2, ""))
                    data_set12 = New DataSet
                    data_adapter12.Fill(data_set12)

                    kk12 = data_set12.Tables(0).Rows.Count - 1
                    ' The item table delete runs only when exactly one treetable1 row matches.
                    ' With no match or with several matches, u_name1 keeps its value from an
                    ' earlier pass, or Nothing on the first pass, and that value is what the calls
                    ' below receive.
                    If kk12 = 0 Then
                        data_row12 = data_set12.Tables(0).Rows(kk12)
                        u_name1 = data_row12.Item("mcom")

                        u_name2 = Modify_table(u_name1)
                        u_name2 = Modify_table(u_name2)
                        u_name2 = Modify_table(u_name2)
                        Delet_record89(u_name2, "bnumber", now_number_bill80, "bkind", mtyp)

                    End If


                    ' Up_date_mat, update_mat and Sppr run once per line whether or not the item
                    ' delete ran. ProgressBar1 then takes the value ppr.
                    Up_date_mat(u_name1, 1)
                    u_name = u_name2

                    update_mat(u_name1)

                    Sppr(iss, cr11)
                    ProgressBar1.Value = ppr
                Next

                Delet_record89(u_name12567, "bnumber", now_number_bill80, "bkind", mtyp)

                ' The journal rows are matched by bkind alone, using the kind text, a space and
                ' the invoice number. For invoice 12 that gives the kind text followed by " 12".
                ' Delet_record1 does not rethrow, so a failure here still lets the bill5 delete
                ' run.
                Delet_record1("daily", "bkind", "أول مدة " & now_number_bill80)

                Delet_record89("bill5", "bnumber", Modify_num(now_number_bill80), "bkind", mtyp)
                ProgressBar1.Value = 20
                ' The bar reaches 100 and the success message shows only when a bill5 row matched.
                ProgressBar1.Value = 100
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If

            ' The Leave handler runs whether or not a row was deleted, with the number still in
            ' the box.
            ToolStripTextBox1_Leave(sender, e)

            ' The toolbar buttons are disabled again from the permission flags; demo = 1 also
            ' disables ToolStripButton2.
            If ufirsta = 0 Or demo = 1 Then ToolStripButton2.Enabled = False
            If ufirstd = 0 Then ToolStripButton3.Enabled = False
            If ufirstu = 0 Then ToolStripButton2.Enabled = False
            If ufirstp = 0 Then ToolStripButton4.Enabled = False
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1394")
        Finally
            prossss1 = 0
        End Try
    End Sub
#Region "Delete1"
    ''' <summary>
    ''' Deletes every row where column t1 equals t2, with Nothing treated as an empty string. Errors
    ''' are shown and not rethrown, so a caller goes on to its next step.
    ''' </summary>
    Public Sub Delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Delete from database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim holda As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim holdb As SqlCommand = New SqlCommand(holda, oCmd.Connection)
        holdb.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            holdb.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2199")
        Finally
            oCmd.Connection.Close()
        End Try
      
    End Sub
#End Region
#Region "Delete89"
    ''' <summary>
    ''' Deletes rows matching two column and value pairs. After showing the error it rethrows, so a
    ''' caller such as ToolStripButton3_Click stops at the first failed step, and its own handler
    ''' shows a second message.
    ''' </summary>
    Public Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Delete from database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim holda As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4 "
        Dim holdb As SqlCommand = New SqlCommand(holda, oCmd.Connection)
        holdb.Parameters.AddWithValue("@t2", If(t2, ""))
        holdb.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            oCmd.Connection.Open()
            holdb.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2198")
            Throw
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
#End Region

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The row index is turned into a string and back into an Integer. Only column 2, the unit,
        ' and column 5, the store, open the picker, and only while the grid holds focus.
        Dim currentR As Integer = DataGridView1.CurrentRow.Index.ToString
        Dim currentC As Integer = DataGridView1.CurrentCell.ColumnIndex

        Dim txtVariable = DataGridView1(0, currentR).Value.ToString

        If DataGridView1.Focus() = True Then
            If currentC = 2 Then
                Unite11(DataGridView1(0, currentR).Value.ToString)
            ElseIf currentC = 5 Then
                ' The store list is preselected from the row's Column6 value, but
                ' ListBox12_DoubleClick writes the chosen store into Column5.
                Store1(DataGridView1.Rows(currentR).Cells("Column6").Value.ToString)
                GroupBox14.Visible = True
                GroupBox14.BringToFront()
                GroupBox14.Select()
                ListBox12.Select()
                ListBox12.Focus()
            End If
        End If
    End Sub
#Region "Store1"
    ''' <summary>
    ''' Fills ListBox12 with every store name from stores1 and tries to select ssname.
    ''' </summary>
    Private Sub Store1(ByVal ssname As String)
        Try
            Dim stringDATA1 As String
            Dim hh As Integer = 0
            Dim ds5 As New DataSet
            ListBox12.Items.Clear()
            stringDATA1 = "select * from stores1 order by sname DESC"

            data_adapter2 = New SqlClient.SqlDataAdapter(stringDATA1, CSUD)
            ds5 = New DataSet
            data_adapter2.Fill(ds5)

            hh = ds5.Tables(0).Rows.Count - 1
            If hh >= 0 Then
                For i = 0 To hh
                    data_row2 = ds5.Tables(0).Rows(i)
                    ListBox12.Items.Add(data_row2.Item("sname"))
                    
                Next
                For i = 0 To hh
                    ' Each pass that does not match selects item 0, so when no name matches, the
                    ' first store is the one left selected. The comparison uses the = operator,
                    ' which follows Option Compare, and the loop stops at the first match.
                    If ListBox12.Items(i) = ssname Then
                        ListBox12.SetSelected(i, True)
                        Exit For
                    End If
                    ListBox12.SetSelected(0, True)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2212")
        End Try
    End Sub
#End Region

#Region "Unite11"
    ''' <summary>
    ''' Shows the units of the item named uuname. The grid is disabled while the picker is open, and
    ''' is enabled again here when no item matches, or later by ListBox12 on Enter or Escape.
    ''' </summary>
    Private Sub Unite11(ByVal uuname As String)

        Try
            Dim stringDATA2 As String
            Dim hh As Integer = 0
            Dim ds5 As New DataSet
            DataGridView1.Enabled = False
            ListBox12.Items.Clear()
            stringDATA2 = "select * from treetable1 where mname = @mname"
            Dim data_adapter22 As New SqlDataAdapter(stringDATA2, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@mname", If(uuname, ""))
            ds5 = New DataSet
            data_adapter22.Fill(ds5)
            hh = ds5.Tables(0).Rows.Count - 1
            If hh < 0 Then
                DataGridView1.Enabled = True
                Exit Sub
            End If



            ' Only the last matching treetable1 row is used when several rows share the name.
            data_row2 = ds5.Tables(0).Rows(hh)
            ' A single unit is listed only when all three units are equal. If just two of them are
            ' equal, all three are still listed, so the list can hold duplicates.
            If data_row2.Item("unite1") = data_row2.Item("unite2") And data_row2.Item("unite1") = data_row2.Item("unite3") Then
                ListBox12.Items.Add(data_row2.Item("unite1"))
            Else
                ListBox12.Items.Add(data_row2.Item("unite1"))
                ListBox12.Items.Add(data_row2.Item("unite2"))
                ListBox12.Items.Add(data_row2.Item("unite3"))
            End If

            GroupBox14.Visible = True

            GroupBox14.BringToFront()
            ListBox12.SetSelected(0, True)
            ListBox12.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2143")
        End Try
    End Sub
#End Region
    Private Sub ListBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox12.KeyPress
        ' Enter (13) picks the current entry, the same as a double click. Escape (27) closes the
        ' picker without writing anything and gives the grid back its focus.
        If e.KeyChar = ChrW(13) Then
            ListBox12_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            GroupBox14.Visible = False
            DataGridView1.Enabled = True
            DataGridView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The grid's current column decides where the choice goes: column 2 writes Column2, the unit,
    ''' and column 5 writes Column5, the store. Any other column leaves the picker open and the grid
    ''' disabled.
    ''' </summary>
    Private Sub ListBox12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox12.DoubleClick

        Dim currentR As Integer = DataGridView1.CurrentRow.Index.ToString
        Dim currentC As Integer = DataGridView1.CurrentCell.ColumnIndex

        If currentC = 2 Then
            DataGridView1.Rows(currentR).Cells("Column2").Value() = ListBox12.SelectedItem.ToString.Trim

            GroupBox14.Visible = False
            DataGridView1.Enabled = True
            DataGridView1.Focus()
        ElseIf currentC = 5 Then
            DataGridView1.Rows(currentR).Cells("Column5").Value() = ListBox12.SelectedItem.ToString.Trim
            GroupBox14.Visible = False
            DataGridView1.Enabled = True
            DataGridView1.Focus()
        End If
    End Sub

  
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            ' Checks or unchecks every ListView1 item to match CheckBox2.
            For i = 0 To ListView1.Items.Count - 1
                ListView1.Items(i).Checked = True
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1

                ListView1.Items(i).Checked = False
            Next
        End If
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Button1_Click(sender, e)
    End Sub

    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter runs Button1_Click, the same as a double click, and Escape runs Button2_Click.
        If e.KeyChar = ChrW(13) Then
            Button1_Click(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forwards to the toolbar handler, so the menu item and the toolbar button act the same.
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forwards to ToolStripButton1_Click in the same way.
        ToolStripButton1_Click(sender, e)
    End Sub
#Region "DeletCaltevik"
    ''' <summary>
    ''' Deletes rows where column t1 equals t2. The connection is opened before the Try, so if
    ''' opening fails the exception goes to the caller with no message box. Only errors from running
    ''' the delete are shown, and those are not rethrown.
    ''' </summary>
    Public Sub Delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Delete from database.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim holda As String = "delete from " & table_name & " where " & t1 & " = @t2"

        Dim holdb As SqlCommand = New SqlCommand(holda, oCmd.Connection)
        holdb.Parameters.AddWithValue("@t2", If(t2, ""))


        Try
            holdb.ExecuteNonQuery()
            
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4328")
        Finally
            oCmd.Connection.Close()
          
        End Try
    End Sub
#End Region
#Region "delet_hamzaphp"
    ''' <summary>
    ''' Removes every row of table_name, because there is no where clause. The connection is opened
    ''' before the Try, as in Delet_caltevik.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        ' Delete from database.
        oCmd = New SqlClient.SqlCommand
        ' If opening the connection fails, the exception goes straight to the caller, with no
        ' message box and without reaching the Finally.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim holda As String = "delete from " & table_name & ""
        Dim holdb As SqlCommand = New SqlCommand(holda, oCmd.Connection)
        Try
            holdb.ExecuteNonQuery()
            
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region
End Class
