' Looks up accounts in treetable and applies the chosen one to the form, filling the account name
' boxes, the payment-type combo, the price level and related fields, then calling Prev with the
' account, the picker date and ComboBox3's text. TextBox2_Leave tries an exact name first and then
' a substring search, and it either lists the matches in ListBox2 or offers to create the account.
' Label1_Click lists every checked account, and ListBox2's double-click, Enter key and Leave
' events each settle a choice. close_lan picks the Arabic labels (values 1 and 3) or the English
' ones (value 2), and the name box that gets focus. Lookup results pass through shared fields such
' as kk22, data_row22 and datese22, and two helpers give the next bnumber for a table and insert
' 50 string values into a table.
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settles a pick from ListBox2. The item may match either an account's acom or its trea13
    ''' field, so one query serves both the Arabic (TextBox2) and English (TextBox20) name lists.
    ''' With no selection, SelectedItem is Nothing and the query runs with an empty string.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ado = "1"
            Dim WW As String = ListBox2.SelectedItem
            ' Copies the picked text into the active language's name box straight away, so the box
            ' shows it even when the lookup finds no single account.
            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Text = WW
            ElseIf close_lan = "2" Then
                TextBox20.Text = WW
            End If
            query22 = "select * from treetable where acom = @ww or trea13 = @ww "
            data_adapter22 = New SqlClient.SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@ww", If(WW, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            ' kk22 is the last row index: -1 for no match, 0 for exactly one, 1 or more for
            ' several, and only the 0 case fills the form. For example, two accounts sharing a
            ' name give kk22 = 1, and the boxes keep the copied text.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                TextBox2.Text = data_row22.Item("acom")
                TextBox20.Text = data_row22.Item("trea13")
                ' trea3 sets the payment type. 0 leaves ComboBox1 free for the user, 1 forces cash
                ' and 2 forces credit, and both of those lock the combo. Any other value leaves
                ' ComboBox1 untouched.
                If data_row22.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = "2" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If
                ' trea8 fills TextBox15 only when the user has typed nothing there, so a manual
                ' entry is kept.
                If TextBox15.Text.Trim = "" Then
                    TextBox15.Text = (data_row22.Item("trea8"))
                End If
            End If
            ' Prev runs on every pick, even without a single match, using whatever TextBox2 now
            ' holds and the picker date formatted as yyyy/MM/dd with zero-padded month and day.
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ' Without exactly one matching account, the price level and ToolStripComboBox3 are
            ' left as they were.
            If kk22 = "0" Then
                ' trea1 is a price-level code from 0 to 9, mapped to its label in the current
                ' language. A code outside that range leaves ComboBox6 as it was.
                If close_lan = "1" Or close_lan = "3" Then
                    If data_row22.Item("trea1") = "0" Then
                        ComboBox6.Text = "مستهلك"
                    ElseIf data_row22.Item("trea1") = "1" Then
                        ComboBox6.Text = "مفرق"
                    ElseIf data_row22.Item("trea1") = "2" Then
                        ComboBox6.Text = "تصدير"
                    ElseIf data_row22.Item("trea1") = "3" Then
                        ComboBox6.Text = "موزع"
                    ElseIf data_row22.Item("trea1") = "4" Then
                        ComboBox6.Text = "1/2جملة"
                    ElseIf data_row22.Item("trea1") = "5" Then
                        ComboBox6.Text = "جملة"
                    ElseIf data_row22.Item("trea1") = "6" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf data_row22.Item("trea1") = "7" Then
                        ComboBox6.Text = "سعرآخر بيع للزبون"
                    ElseIf data_row22.Item("trea1") = "8" Then
                        ComboBox6.Text = "السعر الوسطي"
                    ElseIf data_row22.Item("trea1") = "9" Then
                        ComboBox6.Text = "آخر شراء"
                    End If
                ElseIf close_lan = "2" Then
                    If data_row22.Item("trea1") = "0" Then
                        ComboBox6.Text = "Customer"
                    ElseIf data_row22.Item("trea1") = "1" Then
                        ComboBox6.Text = "Retail"
                    ElseIf data_row22.Item("trea1") = "2" Then
                        ComboBox6.Text = "Export"
                    ElseIf data_row22.Item("trea1") = "3" Then
                        ComboBox6.Text = "Distributor"
                    ElseIf data_row22.Item("trea1") = "4" Then
                        ComboBox6.Text = "Half wholesale"
                    ElseIf data_row22.Item("trea1") = "5" Then
                        ComboBox6.Text = "Wholesale"
                    ElseIf data_row22.Item("trea1") = "6" Then
                        ComboBox6.Text = "Last sale"
                    ElseIf data_row22.Item("trea1") = "7" Then
                        ComboBox6.Text = "Last sale customer"
                    ElseIf data_row22.Item("trea1") = "8" Then
                        ComboBox6.Text = "Average price"
                    ElseIf data_row22.Item("trea1") = "9" Then
                        ComboBox6.Text = "Last purchase"
                    End If
                End If
                ' ToolStripComboBox3 is overwritten here, unlike TextBox2_Leave, which fills it
                ' only when it is empty.
                ToolStripComboBox3.Text = data_row22.Item("trea14")
            End If
            ' Hiding the list and moving focus to TextBox7 lets entry continue with the next
            ' field.
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            ' Any failure, including a database error, only shows the message, and fields set
            ' before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry when the list gains focus, so Enter alone picks it. An empty list
    ''' is left with no selection.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter (character 13) confirms the selection through the double-click logic.
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        ' Escape (character 27) closes the list without choosing and returns to the current
        ' language's name box, with its text selected for retyping.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            If close_lan = "1" Or close_lan = "3" Then
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf close_lan = "2" Then
                TextBox20.Focus()
                TextBox20.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup when focus leaves the list. A list with a single item uses that item
    ''' even if nothing is selected; otherwise the selection is used. Unlike the double-click path,
    ''' this one does not copy the text first, fill TextBox15 or set ToolStripComboBox3.
    ''' </summary>
    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            ado = "1"
            Dim WW As String
            If ListBox2.Items.Count - 1 = "0" Then
                WW = ListBox2.Items(0)
            Else
                WW = ListBox2.SelectedItem
            End If

            query22 = "select * from treetable where acom = @ww or trea13 = @ww "
            data_adapter22 = New SqlClient.SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@ww", If(WW, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = "0" Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                TextBox2.Text = data_row22.Item("acom")
                TextBox20.Text = data_row22.Item("trea13")
                If data_row22.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = "2" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "آجل"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Credit"
                    End If
                    ComboBox1.Enabled = False
                End If
            End If
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ' hoo1 is "0" while ComboBox6 is being set and becomes "1" once this method has
            ' finished setting it, so code that reads hoo1 during that change sees "0".
            hoo1 = "0"
            If kk22 <> "0" Then
                ' Without exactly one matching account the price level is left as it was.
            ElseIf close_lan = "1" Or close_lan = "3" Then
                If data_row22.Item("trea1") = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf data_row22.Item("trea1") = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf data_row22.Item("trea1") = "2" Then
                    ComboBox6.Text = "تصدير"
                ElseIf data_row22.Item("trea1") = "3" Then
                    ComboBox6.Text = "موزع"
                ElseIf data_row22.Item("trea1") = "4" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf data_row22.Item("trea1") = "5" Then
                    ComboBox6.Text = "جملة"
                ElseIf data_row22.Item("trea1") = "6" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf data_row22.Item("trea1") = "7" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf data_row22.Item("trea1") = "8" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf data_row22.Item("trea1") = "9" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf close_lan = "2" Then
                If data_row22.Item("trea1") = "0" Then
                    ComboBox6.Text = "Customer"
                ElseIf data_row22.Item("trea1") = "1" Then
                    ComboBox6.Text = "Retail"
                ElseIf data_row22.Item("trea1") = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf data_row22.Item("trea1") = "3" Then
                    ComboBox6.Text = "Distributor"
                ElseIf data_row22.Item("trea1") = "4" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf data_row22.Item("trea1") = "5" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf data_row22.Item("trea1") = "6" Then
                    ComboBox6.Text = "Last sale"
                ElseIf data_row22.Item("trea1") = "7" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf data_row22.Item("trea1") = "8" Then
                    ComboBox6.Text = "Average price"
                ElseIf data_row22.Item("trea1") = "9" Then
                    ComboBox6.Text = "Last purchase"
                End If
            End If
            hoo1 = "1"
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the full account list. Every treetable row with cchek = '1' is added by its acom name,
    ''' ordered by fraction, and focus moves to the list so the Enter handler preselects the first
    ''' entry.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ListBox2.Visible = True
            ListBox2.BringToFront()
            Dim data_set23 As New DataSet
            Dim Aname As String = TextBox2.Text
            ListBox2.Items.Clear()
            Dim strSQL101 As String = "select * from treetable where cchek ='1' order by fraction asc"
            Dim ad As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
            Dim ds200 As New DataSet
            ad.Fill(ds200)
            Dim n As Integer = ds200.Tables(0).Rows.Count - 1

            For i = 0 To n
                data_row = ds200.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row.Item("acom"))
            Next i
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the typed account name when TextBox2 loses focus. An empty box only resets Label29
    ''' to 0. Otherwise the code first tries an exact acom match among checked accounts and only
    ''' then a substring search.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            If TextBox2.Text = "" Then
                Label29.Text = "0"
            Else
                name1 = TextBox2.Text.Trim()
                ListBox2.Items.Clear()
                strSQL1 = "select * from treetable where acom = @name1 and cchek ='1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With exactly one exact match the account is applied directly. On this path the
                ' payment labels are always Arabic, and ComboBox6 receives the raw trea1 code
                ' rather than its label.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2.Item("acom")
                    If data_row2.Item("trea3") = "0" Then
                        ComboBox1.Enabled = True
                    ElseIf data_row2.Item("trea3") = "1" Then
                        ComboBox1.Text = "نقدي"
                        ComboBox1.Enabled = False
                    ElseIf data_row2.Item("trea3") = "2" Then
                        ComboBox1.Text = "آجل"
                        ComboBox1.Enabled = False
                    End If
                    ' An existing ToolStripComboBox3 value is kept, so trea14 acts only as a
                    ' default.
                    If ToolStripComboBox3.Text = "" Then
                        ToolStripComboBox3.Text = data_row2.Item("trea14")
                    End If
                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                    ComboBox6.Text = data_row2.Item("trea1")
                    ListBox2.Visible = False
                Else
                    ' The name sits inside a LIKE pattern, so any % or _ the user types acts as a
                    ' wildcard. For example, typing Ali when no account is named exactly Ali lists
                    ' both "Ali Co" and "Big Ali".
                    strSQL1 = "select * from treetable where acom like '%' + @name1 + '%' and cchek ='1' order by aname asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    ' When no account contains the text, the user may create it. In that case the
                    ' typed name is kept in new_name10 for Form102, and the box is cleared before
                    ' that dialog opens modally.
                    If kk2 < "0" Then
                        ListBox2.Visible = False
                        If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                            new_name10 = TextBox2.Text.Trim
                            TextBox2.Text = ""
                            Form102.ShowDialog()
                        Else
                            TextBox2.Text = ""
                            TextBox2.Focus()
                        End If
                    ElseIf kk2 >= "0" Then
                        ' Every partial match is listed, even a single one, and the user finishes
                        ' the choice in ListBox2.
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2.Item("acom"))
                        Next i
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                        ListBox2.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1401")
        End Try
    End Sub

    ''' <summary>
    ''' After rows are deleted, the remaining rows are renumbered and recoloured so the numbering
    ''' has no gaps.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        Call AutoNumberDataGridRows(DataGridView1)
        Call Coloring_rows_DataGridView(DataGridView1)
    End Sub

    ''' <summary>
    ''' Changing ComboBox5 reruns the Process4_Exited logic with the combo as sender.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Sets the shared new_number to one more than the largest bnumber in table_name, or to "1" for
    ''' an empty table. For example, a highest bnumber of 57 gives 58. table_name is joined into the
    ''' SQL text, so it must be a plain table name, and bnumber must hold numbers. On failure
    ''' new_number keeps its previous value after the message.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try
            Dim strSQL3 As String = "select top 1 * from " & table_name & " order by bnumber DESC"
            Dim da5 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            Dim ds5 As New DataSet
            da5.Fill(ds5)
            Dim cou5 As Integer = ds5.Tables(0).Rows.Count - 1
            If cou5 < 0 Then
                new_number = "1"
            Else
                data_row = ds5.Tables(0).Rows(cou5)
                new_number = data_row.Item("bnumber") + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar button reuses the Process2_Exited handler.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Call Process2_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Inserts one row of 50 values into table_name, binding each value as its own parameter.
    ''' </summary>
    Sub Insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        oCmd = New SqlClient.SqlCommand
        ' oCmd only holds the connection, and the insert itself runs on cmd2 over that same
        ' connection.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim cmd2 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Values are bound as @t1 to @t50 in argument order, and a Nothing argument is sent as
            ' an empty string.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim paramNames(values.Length - 1) As String
            For k As Integer = 0 To values.Length - 1
                paramNames(k) = "@t" & (k + 1)
                cmd2.Parameters.AddWithValue(paramNames(k), If(values(k), ""))
            Next
            ' With no column list, SQL Server matches the values to the table's columns by
            ' position. The table must therefore take exactly these 50 values in column order, and
            ' each is passed as text for the server to convert to the column's type.
            cmd2.CommandText = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3226")
        Finally
            ' Closing in Finally releases the connection whether the insert succeeds or fails.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
