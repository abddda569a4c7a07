' Handles account lookup, grid upkeep and next-number logic for a billing form, using
' SqlDataAdapter queries over the CSUD connection. Leaving the account box first tries an exact
' match in treetable and falls back to a substring search. The result then fills the form from a
' single match, lists several matches in ListBox2, or offers to create the account. Get_number and
' Get_number1 read the highest bnumber among rows whose bill31 is empty and store the next value
' in new_number and invoice_id1. Other handlers forward to Process4_Exited and Process2_Exited.
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Next number set by Get_number or Get_number1; being Integer, a fractional bas444 from Val is
    ''' rounded when stored.
    ''' </summary>
    Dim new_number As Integer
    ''' <summary>
    ''' String copy of new_number, set at the end of both number lookups.
    ''' </summary>
    Public invoice_id1 As String
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            ' An empty account resets Label29 to zero and skips every lookup.
            If TextBox2.Text.Trim = "" Then
                Label29.Text = "0"
                Exit Sub
            End If
            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()

            ' Exact match first, limited to rows with cchek = '1'.
            strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
            'حلقة بحث عند كتابة رقم الحساب بشكل مباشر--------------
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the last row index, so 0 means exactly one exact match; no match or several
            ' matches fall through to the substring search below.
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("acom")
                ' A name already typed in TextBox44 is kept; only an empty box takes the account's
                ' name.
                If TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row2.Item("aname")
                End If

                Label111.Text = data_row2.Item("trea11")


                TextBox28.Text = data_row2.Item("trea24")

                ' trea3 fixes the payment type: 0 leaves ComboBox1 free, 1 forces cash and 2
                ' forces credit, both locking the box; any other value leaves ComboBox1 unchanged.
                If data_row2.Item("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row2.Item("trea3") = "1" Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If

                If ToolStripComboBox3.Text = "" Then
                    ToolStripComboBox3.Text = data_row2.Item("trea14")
                End If

                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' Prev gets the account, the picker date formatted as yyyy/MM/dd, ComboBox3's text
                ' and now_orderz; ComboBox6 is set only after it returns.
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                ComboBox6.Text = data_row2.Item("trea1")
                ListBox2.Visible = False

            Else
                ' Fallback: any active account whose acom contains the typed text, so typing 12
                ' also finds 1203 and 512.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' order by aname asc"
                'حلقة بحث عند كتابة رقم الحساب بشكل مباشر--------------
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    ' On no match the user may create the account: the typed text is kept in
                    ' new_name10 and the box cleared before Form102 opens modally.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        new_name10 = TextBox2.Text.Trim
                        TextBox2.Text = ""
                        Form102.ShowDialog()
                    Else
                        TextBox2.Text = ""
                        TextBox2.Focus()
                    End If
                ElseIf kk2 = 0 Then
                    ' A single partial match fills the form exactly as the exact-match branch
                    ' does, so a change to one branch must be repeated in the other.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2.Item("acom")
                    If TextBox44.Text.Trim = "" Then
                        TextBox44.Text = data_row2.Item("aname")
                    End If

                    Label111.Text = data_row2.Item("trea11")

                    TextBox28.Text = data_row2.Item("trea24")

                    If data_row2.Item("trea3") = "0" Then
                        ComboBox1.Enabled = True
                    ElseIf data_row2.Item("trea3") = "1" Then
                        ComboBox1.Text = "نقدي"
                        ComboBox1.Enabled = False
                    ElseIf data_row2.Item("trea3") = 2 Then
                        ComboBox1.Text = "آجل"
                        ComboBox1.Enabled = False
                    End If

                    If ToolStripComboBox3.Text = "" Then
                        ToolStripComboBox3.Text = data_row2.Item("trea14")
                    End If

                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                    ComboBox6.Text = data_row2.Item("trea1")

                    ListBox2.Visible = False
                ElseIf kk2 > 0 Then
                    ' Several matches: each acom is listed in ListBox2, which is brought to front
                    ' and focused for the user to pick one.
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()


                End If
            End If
        Catch ex As Exception
            ' Any query or conversion failure is shown with this code instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1401")

        End Try
    End Sub
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' After a deletion the remaining rows are renumbered and recoloured.
        AutoNumberDataGridRows(Me.DataGridView1)
        Coloring_rows_DataGridView(DataGridView1)
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Changing ComboBox5 reruns Process4_Exited with the same sender and arguments.
        Process4_Exited(sender, e)
    End Sub
    Private Sub Get_number(table_name As String)
        Dim ds As DataSet
        Dim strSQL As String
        Dim data_adapter As SqlDataAdapter
        Dim k As Integer
        Try


            ds = New DataSet
            ' bas649 sets the numbering scope: empty numbers across the whole table, 1 numbers
            ' separately per ToolStripComboBox2 value through bill40.
            If bas649 = "" Then
                strSQL = "select top 1 * from " & table_name & " where bill31='' order by bnumber DESC"

            ElseIf bas649 = "1" Then
                strSQL = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"

            End If
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' The parameter is added in both cases; the unfiltered query does not use it.
            data_adapter.SelectCommand.Parameters.AddWithValue("@bill40", Me.ToolStripComboBox2.Text)
            ds = New DataSet
            data_adapter.Fill(ds)

            k = ds.Tables(0).Rows.Count - 1

            ' With no earlier row the sequence starts at bas444 when positive, else at 1;
            ' otherwise it continues from the top bnumber, so 57 gives 58.
            If k < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If

            Else
                data_row = ds.Tables(0).Rows(k)

                new_number = data_row.Item("bnumber") + 1
            End If
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub
    Private Sub Get_number1(table_name As String)
        Try


            Dim ds As New DataSet
            Dim strSQL As String

            ' Same as Get_number but always scoped by bill40, whatever bas649 holds.
            strSQL = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"
            Dim data_adapter As New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@bill40", Me.ToolStripComboBox2.Text)
            ds = New DataSet
            data_adapter.Fill(ds)
            Dim k As Integer = ds.Tables(0).Rows.Count - 1
            If k < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If

            Else
                data_row = ds.Tables(0).Rows(k)

                new_number = data_row.Item("bnumber") + 1
            End If
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4766")
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The flag is set before Process2_Exited runs, so that handler sees it.
        saveeee = "1"
        Process2_Exited(sender, e)
    End Sub
End Class
