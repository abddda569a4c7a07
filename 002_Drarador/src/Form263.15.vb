' Looks up an account code typed into TextBox2 and fills the form from its treetable row, or shows
' a pick list or an offer to create the account. It also works out the next invoice number and
' keeps it in new_number and invoice_id1. The methods share module-level fields (strSQL1,
' data_adapter2, data_set2, kk2, data_row2, CSUD, bas649, bas444), so each lookup overwrites what
' the previous one left there.
Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last invoice number computed by Get_number or Get_number1; invoice_id1 receives
    ''' the same value for use outside the form.
    ''' </summary>
    Dim new_number As Integer
    Public invoice_id1 As String
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try

            ' Blank input sets Label29 to "0" and skips both queries.
            If TextBox2.Text.Trim = "" Then
                Label29.Text = "0"
                Exit Sub
            End If


            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()
            ' The first pass wants an exact code match, limited to rows with cchek = '1' and
            ' ordered by name.
            strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so -1 means no rows, 0 means exactly one and 1 or more
            ' means several.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Only a single exact match fills the form here; zero or two exact matches (kk2 = -1
            ' or 1) fall through to the substring search below.
            If kk2 = "0" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)


                ' Replaces what the user typed with the stored code, so Prev later receives the
                ' stored code.
                TextBox2.Text = data_row2("acom")
                If TextBox44.Text.Trim = "" Then
                    TextBox44.Text = data_row2("aname")
                End If


                Label111.Text = data_row2("trea11")
                TextBox28.Text = data_row2("trea24")

                ' trea3 decides the payment combo: "0" leaves it editable, while "1" and 2 fix it
                ' to one of two labels and lock it. Any other value leaves ComboBox1 untouched.
                If data_row2("trea3") = "0" Then
                    ComboBox1.Enabled = True
                ElseIf data_row2("trea3") = "1" Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If

                ' trea14 only fills the toolbar combo when it is empty, so an earlier choice is
                ' kept.
                If ToolStripComboBox3.Text = "" Then
                    ToolStripComboBox3.Text = data_row2("trea14")
                End If

                ' The picker date is formatted as yyyy/MM/dd text before it is passed to Prev with
                ' the account code.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)

                ComboBox6.Text = data_row2("trea1")
                ListBox2.Visible = False
            Else
                ' Fallback search matches the typed text anywhere inside acom.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 < 0 Then
                    ListBox2.Visible = False

                    ' On Yes, the typed text is saved in new_name10 and the box is cleared before
                    ' Form102 opens modally.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        new_name10 = TextBox2.Text.Trim
                        TextBox2.Text = ""
                        Form102.ShowDialog()
                    Else
                        TextBox2.Text = ""
                        TextBox2.Focus()
                    End If
                ElseIf kk2 = 0 Then

                    ' A single substring match fills the form exactly as the exact-match branch
                    ' does.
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
                    ElseIf data_row2("trea3") = 2 Then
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
                    ' Several matches list their codes in name order, and the list is brought to
                    ' the front and focused for the user to choose.
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)

                        ListBox2.Items.Add(data_row2("acom"))

                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            ' Any failure in the lookup ends in this message box, whose title carries a code that
            ' identifies this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1401")
        End Try
    End Sub
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        ' Rows are renumbered and recoloured after every deletion, so numbering stays continuous.
        AutoNumberDataGridRows(Me.DataGridView1)
        Coloring_rows_DataGridView(DataGridView1)
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Process4_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Finds the highest bnumber among rows with empty bill31 in the given table. When bas649 is
    ''' "1", only rows whose bill40 equals ToolStripComboBox2 count.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)
        Try
            Dim strSQL22 As String
            Dim DS2 As DataSet = New DataSet
            If bas649 = "" Then
                ' The table name is joined into the SQL text; only the bill40 value goes in as a
                ' parameter.
                strSQL22 = "select top 1 * from " & table_name & " where bill31='' order by bnumber DESC"

            ElseIf bas649 = "1" Then

                strSQL22 = "select top 1 * from " & table_name & " where bill31='' and bill40 = @bill40 order by bnumber DESC"
            End If
            Dim data_adapter6 As SqlDataAdapter = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            DS2 = New DataSet
            data_adapter6.Fill(DS2)
            Dim kk2 As Integer = DS2.Tables(0).Rows.Count - 1

            ' An empty table starts numbering at bas444 when it is positive, otherwise at 1; for
            ' example, bas444 "500" gives 500 and "" gives 1.
            If kk2 < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If

            Else
                data_row = DS2.Tables(0).Rows(kk2)
                ' TOP 1 with DESC returns the largest number, so kk2 is 0 here; a top bnumber of
                ' 41 yields 42.
                new_number = data_row("bnumber") + 1
            End If
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
        End Try
    End Sub
    ''' <summary>
    ''' Same numbering as Get_number, except that the bill40 filter applies regardless of bas649.
    ''' </summary>
    Private Sub Get_number1(ByVal table_name As String)
        Try
            Dim DS2 As DataSet = New DataSet
            Dim strSQL22 As String = "select top 1 * from " & table_name & " where bill31='' and bill40 = @bill40 order by bnumber DESC"
            Dim data_adapter6 As SqlDataAdapter = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            DS2 = New DataSet
            data_adapter6.Fill(DS2)
            Dim kk2 As Integer = DS2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                If Val(bas444) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas444)
                End If
            Else
                data_row = DS2.Tables(0).Rows(kk2)
                new_number = data_row("bnumber") + 1
            End If
            invoice_id1 = new_number

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4766")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        ' The saveeee flag is set before Process2_Exited runs, so that routine already sees "1".
        saveeee = "1"
        Process2_Exited(sender, e)

    End Sub
End Class
