' Drives an account picker: typing in TextBox2 queries treetable for active accounts (cchek = 1)
' whose acom matches exactly or as a substring, and shows the candidates in ListBox2. Once a
' single account is settled, its trea8, mob1, trea1 and trea14 values are copied into other
' controls, and prev is called with the account name, the picker's date, ComboBox3's text and
' now_orderz. The shared ado flag is set to 1 before code writes TextBox2.Text, so the TextChanged
' search is skipped once. listEscapeClosing lets Escape hide the list without ListBox2.Leave
' committing a choice.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while Escape is hiding the list and moving focus back to TextBox2; ListBox2_Leave
    ''' checks it so that focus change does not commit the highlighted item.
    ''' </summary>
    Private listEscapeClosing As Boolean = False

#Region "وهمي"

#End Region

#Region "لوحة المفاتيح"

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Down Then
            ListView2.Select()
            ListView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Live search as the user types. kk2 holds Rows.Count - 1, so -1 means no rows, 0 means
    ''' exactly one and higher values mean several. Exactly one exact match hides the list and fills
    ''' TextBox11 only if it is blank; otherwise a substring search refills ListBox2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            ' A nonzero ado means the text was written by code, so no search runs and control
            ' falls through to the reset below.
            If ado = 0 Then
                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                Else
                    ListBox2.Items.Clear()
                    Dim word As String = TextBox2.Text.Trim
                    strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc "
                    Dim ad As New SqlDataAdapter(strSQL1, CSUD)
                    ad.SelectCommand.Parameters.AddWithValue("@acom", word)
                    Dim ds2 As New DataSet
                    ad.Fill(ds2)
                    kk2 = ds2.Tables(0).Rows.Count - 1

                    ' Two or more exact matches also fall through to the substring search, which
                    ' then lists all of them.
                    If kk2 = 0 Then
                        ListBox2.Visible = False
                        data_row2 = ds2.Tables(0).Rows(kk2)
                        If TextBox11.Text.Trim = "" Then
                            TextBox11.Text = data_row2("trea8")
                        End If
                        Exit Sub
                    Else
                        strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1 order by aname asc "
                        Dim ad2 As New SqlDataAdapter(strSQL1, CSUD)
                        ad2.SelectCommand.Parameters.AddWithValue("@acom", word)
                        Dim ds3 As New DataSet
                        ad2.Fill(ds3)
                        kk2 = ds3.Tables(0).Rows.Count - 1

                        If kk2 < 0 Then
                            ListBox2.Visible = False
                            TextBox2.Focus()
                            TextBox2.SelectionStart = TextBox2.Text.Length
                            acount_exist = 1
                        ElseIf kk2 = 0 Then
                            data_row2 = ds3.Tables(0).Rows(kk2)
                            ListBox2.Items.Add(data_row2("acom"))
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                        ElseIf kk2 > 0 Then
                            For i = 0 To kk2
                                data_row2 = ds3.Tables(0).Rows(i)
                                ListBox2.Items.Add(data_row2("acom"))
                            Next
                            ListBox2.Visible = True
                            ListBox2.BringToFront()
                        End If
                        Exit Sub
                    End If
                End If
            End If
            ' Reached only when ado was nonzero, because every path under ado = 0 exits early; for
            ' example, after a double-click sets ado to 1 and writes the text, this puts it back
            ' to 0 for the next keystroke.
            ado = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1402")
        End Try
    End Sub

    ''' <summary>
    ''' Commits the highlighted suggestion. ado = 1 keeps the write to TextBox2 from starting a new
    ''' search. The name is looked up again by exact match, and if that does not give exactly one
    ''' row nothing else is filled.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ado = 1
            TextBox2.Text = ListBox2.SelectedItem
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1

            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                If TextBox11.Text.Trim = "" Then
                    TextBox11.Text = data_row22("trea8")
                End If
                ' With rsunshow "1", trea3 picks the payment type: 0 leaves ComboBox1 editable, 1
                ' locks it to cash (نقدي), 2 locks it to credit (آجل), and any other value changes
                ' nothing.
                If rsunshow = "1" Then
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
            Else
                Exit Sub
            End If

            ' The date goes to prev as text in year/month/day order.
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ' TextBox11 is overwritten here even if it was filled just above, and TextBox12 gets
            ' the same trea8 value.
            TextBox11.Text = data_row22("trea8")
            TextBox12.Text = data_row22("trea8")
            TextBox13.Text = data_row22("mob1")
            ComboBox6.Text = data_row22("trea1")

            If data_row22("trea14") <> "" Then
                ComboBox20.Text = data_row22("trea14")
            End If
            ListBox2.Visible = False

            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2448")
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first item on entry, so Enter or Leave has a SelectedItem to commit.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter behaves exactly like a double-click.
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        ' The flag is raised before focus moves because moving focus raises ListBox2.Leave, which
        ' would otherwise commit the selection; it is cleared again right after.
        If e.KeyChar = Chr(27) Then
            listEscapeClosing = True
            ListBox2.Visible = False
            TextBox2.Focus()
            listEscapeClosing = False
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Commits a choice when focus leaves the list. A list with exactly one item takes that item
    ''' whatever the selection; otherwise the selected item is used. Unlike the double-click path,
    ''' this leaves TextBox12 and ComboBox20 alone, and it hides the list when the name does not
    ''' resolve to exactly one account.
    ''' </summary>
    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        If listEscapeClosing Then
            Exit Sub
        End If
        Try
            If ListBox2.Items.Count - 1 = 0 Then
                ado = 1
                TextBox2.Text = ListBox2.Items(0)
            Else
                ado = 1
                TextBox2.Text = ListBox2.SelectedItem
            End If
            ' The explicit reset also covers the case where the text was unchanged, so TextChanged
            ' never ran to clear ado.
            ado = 0
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1

            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                If rsunshow = "1" Then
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
            Else
                ListBox2.Visible = False
                Exit Sub
            End If

            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            TextBox11.Text = data_row22("trea8")
            TextBox13.Text = data_row22("mob1")
            ComboBox6.Text = data_row22("trea1")
            ListBox2.Visible = False

            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2447")
        End Try
    End Sub

    ''' <summary>
    ''' Lists every active account, ordered by fraction, in ListBox2 and gives it focus, ignoring
    ''' whatever has been typed.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            ListBox2.Visible = True
            ListBox2.BringToFront()
            Dim qu As String
            Dim da2 As DataSet
            da2 = New DataSet
            Dim name As String = TextBox2.Text
            ListBox2.Items.Clear()
            qu = "select * from treetable where cchek = 1 order by fraction asc"
            Dim ad As New SqlDataAdapter(qu, CSUD)
            da2 = New DataSet
            ad.Fill(da2)
            For a = 0 To da2.Tables(0).Rows.Count - 1
                data_row = da2.Tables(0).Rows(a)
                ListBox2.Items.Add(data_row("acom"))
            Next
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2446")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Resolves the typed name when TextBox2 loses focus. An empty box sets Label29 to "0". One
    ''' exact match fills the account fields and calls prev. Otherwise a substring search either
    ''' fills and focuses ListBox2 or, when nothing matches, offers to create the account.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try
            If TextBox2.Text = "" Then
                Label29.Text = "0"
            Else
                name1 = TextBox2.Text.Trim
                ListBox2.Items.Clear()
                strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc "
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' This write does not set ado first, so TextChanged may run its own lookup as
                    ' well.
                    TextBox2.Text = data_row2("acom")
                    If data_row2("trea14") <> "" Then
                        ComboBox20.Text = data_row2("trea14")
                    End If
                    If rsunshow = "1" Then
                        If data_row2("trea3") = 0 Then
                            ComboBox1.Enabled = True
                        ElseIf data_row2("trea3") = 1 Then
                            ComboBox1.Text = "نقدي"
                            ComboBox1.Enabled = False
                        ElseIf data_row2("trea3") = 2 Then
                            ComboBox1.Text = "آجل"
                            ComboBox1.Enabled = False
                        End If
                    End If
                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                    TextBox11.Text = data_row2("trea8")
                    TextBox13.Text = data_row2("mob1")
                    ComboBox6.Text = data_row2("trea1")
                    ListBox2.Visible = False
                Else
                    strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = 1 order by aname asc "
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        ListBox2.Visible = False
                        ' On Yes, the typed name is kept in new_name10 and ftt is set to 1 before
                        ' Form102 opens modally. Clearing TextBox2 raises TextChanged, which exits
                        ' on empty text.
                        If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                            new_name10 = TextBox2.Text.Trim
                            TextBox2.Text = ""
                            ftt = 1
                            Form102.ShowDialog()
                        Else
                            TextBox2.Text = ""
                            TextBox2.Focus()
                        End If
                    ElseIf kk2 >= 0 Then
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2("acom"))
                        Next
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

End Class
