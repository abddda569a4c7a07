' Implements the account picker and related lookups for Form143. Typing in TextBox2 searches
' treetable and fills ListBox2 with matching acom names. Choosing a name (double-click, Enter,
' leaving the list, or leaving the text box on an exact match) reads that account's row, sets or
' locks ComboBox1 from trea3, calls prev and copies trea1 into ComboBox6. The shared ado flag must
' be set to 1 before code writes TextBox2.Text, so the text-change search skips that write. The
' esc_list flag tells the list's Leave handler to ignore an Escape.
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True only while Escape is hiding ListBox2, so the Leave event that follows is ignored
    ''' instead of picking an item.
    ''' </summary>
    Private esc_list As Boolean = False

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = 0 Then
                If TextBox2.Text.Trim = "" Then Exit Sub
                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                strSQL1 = "select * from treetable where acom = @acom and cchek = 1" & " order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the row count minus one, so 0 means exactly one row and -1 means none.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' One exact match means nothing needs listing. Zero or several exact matches go on
                ' to the substring search.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                ' Substring search. For input "ab", the pattern becomes '%ab%' inside SQL, and the
                ' value stays a parameter.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1" & " order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' No account contains the text. The caret goes back to the end for more typing,
                ' and acount_exist is flagged.
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    acount_exist = 1
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                ElseIf kk2 > 0 Then

                    ' For three matches kk2 is 2, so rows 0 to 2 are listed in aname order.
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                End If
            End If

            ado = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Set before writing TextBox2.Text so its TextChanged handler skips the search.
            ado = 1
            TextBox2.Text = ListBox2.SelectedItem
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            ' Account fields are applied only when exactly one row has this acom. With no row or
            ' several rows, ComboBox1 and ComboBox6 stay as they were, but prev still runs.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)

                ' trea3 0 lets the user choose in ComboBox1. Values 1 and 2 each force a fixed
                ' text and lock the box. Any other value leaves the box as it is.
                If data_row22("trea3") = 0 Then

                    ComboBox1.Enabled = True
                ElseIf data_row22("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If

            End If
            ' The picker date is passed to prev as text in yyyy/MM/dd form.
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

            If kk22 = 0 Then ComboBox6.Text = data_row22("trea1")
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try

    End Sub


    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ' Pre-selects the first entry so Enter or leaving the list has an item to take.
            ListBox2.SetSelected(0, True)
        End If

    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then

            ' Enter reuses the double-click path, so both ways of choosing behave the same.
            ListBox2_DoubleClick(sender, e)

            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then

            ' Hiding the list and moving focus raise ListBox2.Leave. The flag makes that handler
            ' return at once, and it is cleared only after focus has moved.
            esc_list = True
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
            esc_list = False
        End If
    End Sub

    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            If esc_list Then
                Exit Sub
            End If
            ' With exactly one entry, that entry is taken whatever is selected. Otherwise the
            ' selected item is used.
            If ListBox2.Items.Count - 1 = 0 Then
                ado = 1
                TextBox2.Text = ListBox2.Items(0)
            Else
                ado = 1
                TextBox2.Text = ListBox2.SelectedItem

            End If
            ' ado is cleared here directly because the account is read below, not through a new
            ' search.
            ado = 0

            ' Same account lookup and field setup as ListBox2_DoubleClick, so choosing by leaving
            ' the list has the same effect.
            query22 = "select * from treetable where acom = @acom "

            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)

                If data_row22("trea3") = 0 Then

                    ComboBox1.Enabled = True
                ElseIf data_row22("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If

            End If
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

            If kk22 = 0 Then ComboBox6.Text = data_row22("trea1")
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try


    End Sub

    ''' <summary>
    ''' Lists every account with cchek = 1, sorted by fraction rather than by name, and moves focus
    ''' into the list for keyboard picking.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ListBox2.Visible = True
            ListBox2.BringToFront()

            Dim ad As SqlDataAdapter
            Dim dss As DataSet = New DataSet
            Dim itemes As String = TextBox2.Text

            ListBox2.Items.Clear()
            Dim strSQl As String = "select * from treetable where cchek = 1" & " order by fraction asc"
            ad = New SqlDataAdapter(strSQl, CSUD)
            dss = New DataSet
            ad.Fill(dss)
            Dim kk As Integer = dss.Tables(0).Rows.Count - 1


            For i = 0 To kk Step 1
                data_row = dss.Tables(0).Rows(i)

                ListBox2.Items.Add(data_row("acom"))
            Next i
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try
    End Sub

    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            ' An empty box resets Label29 to 0 and skips all lookups.
            If TextBox2.Text = "" Then
                Label29.Text = 0
                Exit Sub
            End If
            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where acom = @acom and cchek = 1" & " order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' An exact single match is taken at once. The text is rewritten to the stored acom,
            ' then the same setup as a list pick runs.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("acom")

                If data_row2("trea3") = 0 Then

                    ComboBox1.Enabled = True
                ElseIf data_row2("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                ComboBox6.Text = data_row2("trea1")

                ListBox2.Visible = False

            Else


                ' Without one exact match, the substring search decides between offering to create
                ' the account and showing candidates.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1" & " order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False


                    ' The user is asked with a Yes/No box. Any answer other than Yes clears the
                    ' text and returns focus to the box.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then


                        TextBox2.Text = ""
                        TextBox2.Focus()
                        Exit Sub

                    End If



                    ' The typed name is kept in new_name10 before the box is cleared, so Form102
                    ' can read it while it is open as a modal dialog.
                    new_name10 = TextBox2.Text.Trim
                    TextBox2.Text = ""

                    Form102.ShowDialog()


                ElseIf kk2 >= 0 Then


                    ' One or more partial matches are listed. Focus moves into the list, so
                    ' leaving it later picks an entry through ListBox2_Leave.
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1401")
        End Try
    End Sub

    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved


        ' After rows are deleted, the grid is renumbered and recoloured so numbering and row
        ' colours stay in sequence.
        AutoNumberDataGridRows(DataGridView1)
        coloring_rows_DataGridView(DataGridView1)
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' A change of ComboBox5 reruns the TextBox10 text-change handler with this event's
        ' arguments.
        TextBox10_TextChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Runs when CheckBox3's visibility changes but acts only while Panel3 is visible. It reloads
    ''' ComboBox5 from treetable1 rows with mchek = 3, ordered by mfraction.
    ''' </summary>
    Private Sub GroupBox3_VisibleChanged(sender As Object, e As EventArgs) Handles CheckBox3.VisibleChanged
        Try
            If Panel3.Visible = True Then

                ComboBox5.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter2.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                ' A single-space entry comes first so the combo can show a blank choice.
                ComboBox5.Items.Add(" ")
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ComboBox5.Items.Add(data_row1("mcom"))
                Next i
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1124")
        End Try
    End Sub


    ''' <summary>
    ''' Sets new_number to one more than the bnumber of the last row when rows are sorted by
    ''' bnumber. For example, if the highest bnumber is 41, new_number becomes 42, and an empty
    ''' table gives 1. table_name goes straight into the SQL text, so it must name a table with a
    ''' bnumber column. If the query fails, new_number keeps its old value.
    ''' </summary>
    Private Sub get_number(table_name As String)
        Try


            Dim dss As DataSet = New DataSet
            Dim strSQL As String
            strSQL = "select * from " & table_name & " order by bnumber"
            Dim ada As SqlDataAdapter
            ada = New SqlDataAdapter(strSQL, CSUD)

            dss = New DataSet
            ada.Fill(dss)


            Dim kkl As Integer = dss.Tables(0).Rows.Count - 1
            If kkl < 0 Then
                new_number = 1
                Exit Sub
            End If
            data_row = dss.Tables(0).Rows(kkl)
            new_number = data_row("bnumber") + 1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub

End Class
