' Resolves an account code typed into TextBox2 against treetable and computes the next bill number
' for a table. Leaving TextBox2 first tries an exact match on acom. It falls back to a partial
' match, which either fills the account fields, lists several candidates in ListBox2, or offers to
' create the account through Form102. Get_number and Get_number1 read the highest bnumber among
' rows whose bill31 is empty and store its successor in both new_number and invoice_id1. The
' remaining handlers pass their events on to row renumbering or to Process4_Exited and
' Process2_Exited.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Dim new_number As Integer
    Public invoice_id1 As String

    Private Sub TextBox2_Leave(sender As Object, e As System.EventArgs) Handles TextBox2.Leave
        Try
            ' A blank entry skips the lookup entirely and only resets Label29 to "0".
            If TextBox2.Text.Trim = "" Then
                Label29.Text = "0"
            Else
                name1 = TextBox2.Text.Trim
                ListBox2.Items.Clear()

                ' Only rows with cchek = '1' are searched, ordered by aname.
                strSQL1 = "select * from treetable where acom = @name1 and cchek = '1' order by aname asc"

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                ' kk2 is the last row index, so it is -1 for no rows, 0 for exactly one and
                ' greater for several.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Only a single exact hit is accepted here. Zero hits, or several rows sharing the
                ' code (kk2 = 1 or more), fall through to the partial search below.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    TextBox2.Text = data_row2("acom")
                    ' The account name fills TextBox44 only when it is empty, so a name already
                    ' typed there is kept.
                    If TextBox44.Text.Trim = "" Then
                        TextBox44.Text = data_row2("aname")
                    End If
                    Label111.Text = data_row2("trea11")
                    TextBox28.Text = data_row2("trea24")
                    ' trea3 controls ComboBox1. "0" leaves it editable, "1" and "2" force a fixed
                    ' text and lock it, and any other value leaves the combo untouched.
                    If data_row2("trea3") = "0" Then
                        ComboBox1.Enabled = True
                    ElseIf data_row2("trea3") = "1" Then
                        ComboBox1.Text = "نقدي"
                        ComboBox1.Enabled = False
                    ElseIf data_row2("trea3") = "2" Then
                        ComboBox1.Text = "آجل"
                        ComboBox1.Enabled = False
                    End If

                    If ToolStripComboBox3.Text = "" Then
                        ToolStripComboBox3.Text = data_row2("trea14")
                    End If


                    ' The picker date is turned into year/month/day text with zero-padded month
                    ' and day before it is passed to Prev.
                    datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    ' Prev receives the code from the matched row, because TextBox2 was just
                    ' overwritten with acom.
                    Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                    ComboBox6.Text = data_row2("trea1")
                    ListBox2.Visible = False
                Else
                    ' The wildcards are added inside the SQL, so the parameter still carries only
                    ' the typed text and any row whose acom contains it matches.
                    strSQL1 = "select * from treetable where acom like '%' + @name1 + '%' and cchek = '1' order by aname asc"

                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)

                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 < 0 Then
                        ListBox2.Visible = False
                        If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            ' The typed name is saved in new_name10 before the box is cleared, so
                            ' it remains available while Form102 is shown modally.
                            new_name10 = TextBox2.Text.Trim
                            TextBox2.Text = ""

                            Form102.ShowDialog()
                        Else
                            TextBox2.Text = ""
                            TextBox2.Focus()
                        End If

                    ElseIf kk2 = 0 Then
                        ' A single partial hit is handled exactly like an exact hit, and TextBox2
                        ' is replaced with the full stored code.
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        TextBox2.Text = data_row2("acom")
                        If TextBox44.Text.Trim = "" Then
                            TextBox44.Text = data_row2("aname")
                        End If
                        Label111.Text = data_row2("trea11")
                        TextBox28.Text = data_row2("trea24")
                        If data_row2("trea3") = "0" Then
                            ComboBox1.Enabled = True
                        ElseIf data_row2("trea3") = "1" Then
                            ComboBox1.Text = "نقدي"
                            ComboBox1.Enabled = False
                        ElseIf data_row2("trea3") = "2" Then
                            ComboBox1.Text = "آجل"
                            ComboBox1.Enabled = False
                        End If

                        If ToolStripComboBox3.Text = "" Then
                            ToolStripComboBox3.Text = data_row2("trea14")
                        End If

                        datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                        Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                        ComboBox6.Text = data_row2("trea1")
                        ListBox2.Visible = False
                    ElseIf kk2 > 0 Then
                        ' With several hits, the loop from 0 to kk2 adds every matching acom to
                        ' ListBox2 in aname order. The list is then brought forward and focused
                        ' for a choice.
                        For i = "0" To kk2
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
            ' Any exception from the queries or from the field assignments is reported with code
            ' A1401, and the form stays as it is.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1401")

        End Try
    End Sub

    Private Sub DataGridView1_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Renumbering runs before recoloring after every removal, so the row numbers stay
        ' contiguous.
        AutoNumberDataGridRows(DataGridView1)
        Call Coloring_rows_DataGridView(DataGridView1)
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Finds the next bill number. Whether numbering is kept separately per bill40 value depends on
    ''' bas649.
    ''' </summary>
    Private Sub Get_number(table_name As String)

        Try

            Dim strSQL As String
            Dim News_data_set As New DataSet
            Dim data_adapter As SqlClient.SqlDataAdapter
            Dim kk4 As Integer
            Dim data_row As DataRow

            ' When bas649 is empty, the query looks at all rows. When it is "1", the query looks
            ' only at rows whose bill40 equals ToolStripComboBox2.Text.
            If bas649 = "" Then
                strSQL = "select top 1 * from " & table_name & " where bill31='' order by bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"
            End If

            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' The parameter is added in both cases, and the unfiltered query simply does not
            ' reference it.
            data_adapter.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            News_data_set = New DataSet
            data_adapter.Fill(News_data_set)
            ' Because of top 1, kk4 can only be -1 (no earlier bill) or 0.
            kk4 = News_data_set.Tables(0).Rows.Count - 1
            If kk4 < 0 Then
                ' With no earlier bill, numbering starts at bas444 when it is positive and at 1
                ' otherwise. For example, "500" gives 500, while "" or "0" gives 1.
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If
            Else

                data_row = News_data_set.Tables(0).Rows(kk4)

                ' The highest existing bnumber plus one. For example, 57 gives 58.
                new_number = data_row("bnumber") + 1

            End If
            ' invoice_id1 holds the same number as text.
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")

        End Try

    End Sub

    ''' <summary>
    ''' Works like Get_number with bas649 = "1", always counting only rows whose bill40 matches
    ''' ToolStripComboBox2.Text.
    ''' </summary>
    Private Sub Get_number1(table_name As String)
        Try

            Dim News_data_set As New DataSet
            Dim data_adapter As SqlClient.SqlDataAdapter

            Dim kk4 As Integer
            Dim data_row As DataRow
            Dim strSQL As String
            strSQL = "select top 1 * from " & table_name & " where bill31='' and bill40=@bill40 order by bnumber DESC"

            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            News_data_set = New DataSet
            data_adapter.Fill(News_data_set)
            kk4 = News_data_set.Tables(0).Rows.Count - 1
            If kk4 < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If
            Else

                data_row = News_data_set.Tables(0).Rows(kk4)

                new_number = data_row("bnumber") + 1

            End If
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4766")

        End Try

    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        ' The flag is set before the call, so it is already "1" while Process2_Exited runs.
        saveeee = "1"
        Call Process2_Exited(sender, e)
    End Sub

End Class
