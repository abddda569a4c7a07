' Holds part of Form96. One routine inserts a 70-value row into a table named by the caller. A set
' of Enter-key handlers on the date pickers and radio buttons run ToolStripButton1_Click. A
' currency-list handler loads a rate into TextBox2. Two grid helpers alternate row colours and
' number the row headers. These routines work through class-level fields such as oCmd, CSQD, CSUD,
' strSQL3, data_adapter3, data_set3, data_row3, kk3 and bas42.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices

Partial Public Class Form96
    Inherits System.Windows.Forms.Form

    '##### Save Header Information in the Database ####################################################
    '###################################################################################################
    Public Sub insert_record_h(ByVal table_name As String, ByVal t1 As String,
                               ByVal t2 As String,
                               ByVal t3 As String,
                               ByVal t4 As String,
                               ByVal t5 As String,
                               ByVal t6 As String,
                               ByVal t7 As String,
                               ByVal t8 As String,
                               ByVal t9 As String,
                               ByVal t10 As String,
                               ByVal t11 As String,
                               ByVal t12 As String,
                               ByVal t13 As String,
                               ByVal t14 As String,
                               ByVal t15 As String,
                               ByVal t16 As String,
                               ByVal t17 As String,
                               ByVal t18 As String,
                               ByVal t19 As String,
                               ByVal t20 As String,
                               ByVal t21 As String,
                               ByVal t22 As String,
                               ByVal t23 As String,
                               ByVal t24 As String,
                               ByVal t25 As String,
                               ByVal t26 As String,
                               ByVal t27 As String,
                               ByVal t28 As String,
                               ByVal t29 As String,
                               ByVal t30 As String,
                               ByVal t31 As String,
                               ByVal t32 As String,
                               ByVal t33 As String,
                               ByVal t34 As String,
                               ByVal t35 As String,
                               ByVal t36 As String,
                               ByVal t37 As String,
                               ByVal t38 As String,
                               ByVal t39 As String,
                               ByVal t40 As String,
                               ByVal t41 As String,
                               ByVal t42 As String,
                               ByVal t43 As String,
                               ByVal t44 As String,
                               ByVal t45 As String,
                               ByVal t46 As String,
                               ByVal t47 As String,
                               ByVal t48 As String,
                               ByVal t49 As String,
                               ByVal t50 As String,
                               ByVal t51 As String,
                               ByVal t52 As String,
                               ByVal t53 As String,
                               ByVal t54 As String,
                               ByVal t55 As String,
                               ByVal t56 As String,
                               ByVal t57 As String,
                               ByVal t58 As String,
                               ByVal t59 As String,
                               ByVal t60 As String,
                               ByVal t61 As String,
                               ByVal t62 As String,
                               ByVal t63 As String,
                               ByVal t64 As String,
                               ByVal t65 As String,
                               ByVal t66 As String,
                               ByVal t67 As String,
                               ByVal t68 As String,
                               ByVal t69 As String,
                               ByVal t70 As String)

        '##### Saving information into Table ##############################################################  
        oCmd = New SqlCommand
        ' Each call gets a fresh connection from CSQD, which is opened only inside the Try below
        ' and closed in its Finally.
        oCmd.Connection = New SqlConnection(CSQD)
        ' The insert names no columns, so this array order must match the table's column order,
        ' and its 70 entries must match the column count. Otherwise ExecuteNonQuery fails and only
        ' the message box reports it.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24,
            t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42,
            t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        ' Only the values go in as parameters; the table name is pasted into the SQL text exactly
        ' as given.
        Dim str82 = "insert into " & table_name & " values ("
        ' Builds one placeholder per value with no leading comma. With three values the text would
        ' end "values (@p1,@p2,@p3)"; here it runs @p1 to @p70.
        For i As Integer = 0 To values.Length - 1
            If i > 0 Then str82 &= ","
            str82 &= "@p" & (i + 1)
        Next
        str82 &= ")"

        ' The statement runs on oCmd's connection, so oCmd itself only carries that connection and
        ' is never executed.
        Dim oCmd82 As New SqlCommand(str82, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing argument is sent as an empty string, so every placeholder gets a value;
            ' the parameter type is inferred from the String.
            oCmd82.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next
        ' Opening inside the Try means connection failures are reported the same way as insert
        ' failures.
        Try
            oCmd.Connection.Open()
            oCmd82.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller cannot tell whether the row was
            ' saved.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1870")
        Finally
            ' Close runs on both success and failure, so the connection is released either way.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub DateTimePicker1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateTimePicker1.KeyPress
        ' Pressing Enter in this picker acts like clicking ToolStripButton1; the key event
        ' arguments are passed on as the click's EventArgs.
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub DateTimePicker2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateTimePicker2.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The three radio buttons share the same Enter shortcut as the two date pickers.
    ''' </summary>
    Private Sub RadioButton1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton1.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton2.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton3.KeyPress
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    '##############################################################################################
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try

            ' Looks up the chosen currency by name, passing ComboBox5.Text as a parameter.
            strSQL3 = "select * from currency where cname = @cname"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@cname", ComboBox5.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' kk3 is the index of the last matching row, or -1 when nothing matched. If several
            ' rows share a name, the last one's cnumber is used.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The field is converted to text implicitly; a value that cannot convert raises an
                ' error, which the Catch below shows.
                TextBox2.Text = data_row3("cnumber")
            Else
                ' An unknown currency defaults the rate to 1.
                TextBox2.Text = 1
            End If

            ' Runs after the lookup, so for the bas42 currency it overrides the database value:
            ' the rate becomes 1 and is locked. Any other currency leaves the box editable.
            If ComboBox5.Text = bas42 Then
                TextBox2.Text = 1
                TextBox2.Enabled = False
            Else : TextBox2.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2372")
        End Try
    End Sub


    '#### Coloring the rows of some DataGridView ######################################################
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim i As Integer
            Dim c As Integer
            ' Row 0 is always Lavender, and c then flips on each row. Rows 0, 2 and 4 come out
            ' Lavender and rows 1 and 3 Ivory. The count can include the new-row placeholder,
            ' which is coloured too.
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    c = 1
                Else
                    If c = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        c = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        c = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    '#### Automaically Number DataGridView Rows #######################################################
    '###################################################################################################
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' Widens the header column so it has room for the row numbers written below.
            dgv.RowHeadersWidth = 65
            Dim RowNumber As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                ' The placeholder row is skipped, so three data rows plus the new row are numbered
                ' 1, 2 and 3.
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = RowNumber.ToString
                    RowNumber += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

End Class
