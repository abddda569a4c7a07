' Part of Form8, a receipt screen whose DataGrid1 holds the lines: amount in column 0, account in
' column 1 and statement in column 2. Each move of the current cell checks the typed account
' against treetable. A single match is written back into the cell and its statement and balance
' are loaded. No match, or several, opens the GroupBox3 picker with ListBox1 and disables the
' grid. Each move also recomputes the total and its difference from balance. The form-level fields
' lin, xx and yy carry the highest row reached and the last row looked up from one cell move to
' the next. Around this sit the delete confirmation, a delete helper on oCmd's connection, the
' currency list, the stored query clauses and a reader of the highest bnumber.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    Public Sub AddField(ByVal db_name As String, ByVal display_name As String, _
        ByVal field_delimiter As String, ByVal is_select_field As Boolean, _
        ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)

        ' Entries are keyed by display_name, so a second field with the same display name makes
        ' the collection's Add raise an error instead of adding it.
        m_FieldInfos.Add(New FieldInfo(db_name, display_name, field_delimiter, is_select_field, is_display_field, field_alignment), display_name, Nothing, Nothing)
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Try
            Dim acom As String

            ' row2 holds the column index. Column 0 is the amount, 1 the account name and 2 the
            ' statement, the three columns of the grid that the save reads.
            Dim row2 As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rowNumber As Integer = DataGrid1.CurrentCell.RowNumber
            ' An emptied grid (a new receipt saved with no lines) has no row to read.
            If BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count = 0 Then Exit Sub
            updat = 1
            ' Reaching the account column with an empty amount puts 0 there, so the total loop
            ' below reads a number for that row.
            If row2 = 1 And DataGrid1(rowNumber, 0).ToString = "" Then
                DataGrid1(rowNumber, 0) = 0
            End If
            ' Leaving the row last looked up (yy) sets xx to 1. That both zero-fills the amount
            ' and lets the xx branch further down run the account lookup once for the new row.
            If yy <> rowNumber Then xx = 1
            If xx = 1 And DataGrid1(rowNumber, 0).ToString = "" Then
                DataGrid1(rowNumber, 0) = 0
            End If
            ' lin only grows. It is the last row the total loop reads, so each row the cursor has
            ' visited counts in the sum.
            If lin < rowNumber Then
                lin = rowNumber
            End If

            ' Moving to the statement column with no account typed sends the user to the picker
            ' first. The grid stays disabled until the box gives it back.
            If row2 = 2 And DataGrid1(rowNumber, 1).ToString = "" Then
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                GroupBox3.BringToFront()
                ' When uacounta is 0, Label41 and MenuItem3 in the picker are turned off. The same
                ' check is repeated before every opening of GroupBox3 below.
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Focus()
                TextBox10.Text = acom
                Exit Sub

            Else
                ' Single-line If. Once lin is 0 or more and first is 0, Label21 and MenuItem7 are
                ' disabled if ugeta is 0, demo is 1 or round_data is 2, and enabled otherwise.
                If lin >= 0 And first = 0 Then If ugeta = 0 Or demo = 1 Or round_data = 2 Then Label21.Enabled = False : MenuItem7.Enabled = False Else Label21.Enabled = True : MenuItem7.Enabled = True


            End If
            If row2 = 2 And DataGrid1(rowNumber, 1).ToString <> "" Then
                acom = DataGrid1(rowNumber, 1).ToString.Trim
                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                ' The match is a substring match: the typed text is wrapped in % on both sides.
                ' Rows with cchek 2 are left out, and the rest are sorted by aname.
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(dataset_acount)
                Dim dt_acount As DataTable
                dt_acount = dataset_acount.Tables("treetable")
                Dim dv_acount As New DataView(dt_acount)
                Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                ' A single match fills the account, then loads that account's balance.
                If count = 0 Then
                    data_row = dataset_acount.Tables("treetable").Rows(count)
                    DataGrid1(rowNumber, 1) = data_row("acom")
                    bayan(data_row("acom"))
                    new_balance(data_row("acom"))
                    DataGrid1.Focus()

                ElseIf count < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()

                    TextBox10.Text = acom
                    TextBox10.Focus()

                    TextBox10.SelectAll()
                    Exit Sub
                Else

                    ' An account that already equals one of the matches ends the handler and
                    ' leaves the cell as typed. Otherwise every match is listed and the picker
                    ' opens. The scan stops at the exact hit, so earlier matches may already be in
                    ' ListBox1.
                    For i = 0 To count
                        data_row = dataset_acount.Tables("treetable").Rows(i)
                        If acom = data_row("acom") Then
                            Exit Sub
                        Else
                            ListBox1.Items.Add(data_row("acom"))
                        End If
                    Next


                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()

                    Exit Sub
                End If
            ElseIf row2 = 1 And DataGrid1(rowNumber, 1).ToString <> "" Then

                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                acom = DataGrid1(rowNumber, 1).ToString
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                da.TableMappings.Add("Table", "treetable")
                da.Fill(dataset_acount)
                Dim dt_acount As DataTable
                dt_acount = dataset_acount.Tables("treetable")
                Dim dv_acount As New DataView(dt_acount)
                Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1
                ListBox1.Items.Clear()
                If count = 0 Then
                    data_row = dataset_acount.Tables("treetable").Rows(count)
                    DataGrid1(rowNumber, 1) = data_row("acom")
                    bayan(data_row("acom"))
                    new_balance(data_row("acom"))
                    DataGrid1.Focus()
                    ' After the single match is written, the current cell is set back to the
                    ' account column of the same row.
                    DataGrid1.CurrentCell = New DataGridCell(rowNumber, 1)

                ElseIf count < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()

                    TextBox10.SelectAll()
                    Exit Sub


                Else

                    For i = 0 To count
                        data_row = dataset_acount.Tables("treetable").Rows(i)
                        If acom = data_row("acom") Then
                            Exit Sub
                        Else
                            ListBox1.Items.Add(data_row("acom"))
                        End If
                    Next


                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = acom
                    TextBox10.Focus()
                    Exit Sub
                End If
            ElseIf xx = 1 And DataGrid1(rowNumber, 1).ToString <> "" Then
                xx = 0
                yy = rowNumber
                Dim da As SqlClient.SqlDataAdapter
                Dim dataset_acount As New DataSet
                Dim selcmd As String
                acom = DataGrid1(rowNumber, 1).ToString
                ListBox1.Items.Clear()
                selcmd = "select * from treetable where acom like @acom" & " AND cchek <> 2" & " order by aname asc"
                Try
                    da = New SqlClient.SqlDataAdapter(selcmd, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@acom", "%" & acom & "%")
                    da.TableMappings.Add("Table", "treetable")
                    da.Fill(dataset_acount)
                    Dim dt_acount As DataTable
                    dt_acount = dataset_acount.Tables("treetable")
                    Dim dv_acount As New DataView(dt_acount)
                    Dim count As Integer = dataset_acount.Tables("treetable").Rows.Count - 1

                    If count = 0 Then
                        data_row = dataset_acount.Tables("treetable").Rows(count)
                        DataGrid1(rowNumber, 1) = data_row("acom")
                        bayan(data_row("acom"))
                        new_balance(data_row("acom"))
                        DataGrid1.Focus()

                    ElseIf count < 0 Then

                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Focus()
                        TextBox10.Text = acom
                        Exit Sub
                    Else
                        For i = 0 To count
                            data_row = dataset_acount.Tables("treetable").Rows(i)
                            ListBox1.Items.Add(data_row("acom"))
                        Next


                        DataGrid1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        If uacounta = 0 Then
                            Label41.Enabled = False
                            MenuItem3.Enabled = False
                        End If
                        GroupBox3.Focus()
                        TextBox10.Text = acom
                        TextBox10.Focus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            Else
                ' yy is updated in this branch and in the lookup branch above, so xx stays 1 after a
                ' row change until one of them runs.
                yy = rowNumber
                f = DataGrid1.VisibleRowCount
            End If

            Dim ercw As Integer = 10
            ' Both difference labels are reset first, so at most one shows a value. Example:
            ' balance 1000 with amounts 300 and 200 gives c = 500 and hh = 500 in Label11. Amounts
            ' totalling 1200 give hh = -200, shown as 200 in Label12. When hh is 0, both stay
            ' "00.00".
            c = 0.0
            Label11.Text = "00.00"
            Label12.Text = "00.00"
            Try
                For i = 0 To lin
                    c = c + Val(DataGrid1(i, 0).ToString)
                Next
            Catch ex As Exception
                ' A row that cannot be read ends the sum with the partial total kept and lowers
                ' lin by one, so the next pass reads one row fewer.
                lin = lin - 1
            End Try

            Label9.Text = Format(c, count)
            hh = balance - c
            If hh > 0.0 Then
                Label11.Text = Format(hh, count)
            ElseIf hh < 0.0 Then
                Label12.Text = Format(Math.Abs(hh), count)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        End Try
    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        ' When demo1 is 1, c_dem("bond2") runs first. If tajw is then "d", GroupBox23 is shown,
        ' the action labels and menu items are disabled, and no delete confirmation opens.
        If demo1 = 1 Then
            c_dem("bond2")
            If tajw = "d" Then
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label21.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If

        ' The confirmation box quotes the receipt number from TextBox1. Button17 is selected, so
        ' the keyboard starts on it.
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        Label28.Text = "هل أنت متأكد من حذف السند" + TextBox1.Text
        Button17.Select()
    End Sub

    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' The table and column names are concatenated into the SQL text, so callers must pass real
        ' identifiers. Only the value is bound as @t2, and Nothing becomes "".
        Dim str_update As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(str_update, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            ' The shared connection is opened for this one command and closed in Finally. It must
            ' be closed when this is called, because opening an open SqlConnection throws.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub lode_comb11()
        Try
            ComboBox11.Items.Clear()

            strSQL19 = "select * from currency "  'CSUD'
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For i = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)
                ComboBox11.Items.Add(data_row19.Item("cname"))
                ' The currency whose cname equals bas42 becomes the combo text, and its cnumber
                ' goes into TextBox7. If none matches, this method selects nothing.
                If bas42 = data_row19.Item("cname") Then
                    ComboBox11.Text = bas42
                    TextBox7.Text = data_row19.Item("cnumber")
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4657")
        End Try
    End Sub

    ''' <summary>
    ''' Only the values are stored here. Nothing in the optional clauses becomes "", and the
    ''' connection string and those three clauses are trimmed. from_clause is kept as given.
    ''' </summary>
    Public Sub InitializeForm(ByVal form_id As String, ByVal CSUD As String, _
        ByVal from_clause As String, Optional ByVal join_clause As String = "", _
        Optional ByVal group_by_clause As String = "", _
        Optional ByVal order_by_clause As String = "")
        m_FormId = form_id
        m_ConnectString = CSUD.Trim()
        m_FromClause = from_clause
        If (join_clause Is Nothing) Then
            join_clause = ""
        End If
        m_JoinClause = join_clause.Trim()
        If (group_by_clause Is Nothing) Then
            group_by_clause = ""
        End If
        m_GroupBy = group_by_clause.Trim()
        If (order_by_clause Is Nothing) Then
            order_by_clause = ""
        End If
        m_OrderBy = order_by_clause.Trim()
    End Sub

    Private Sub get_number(ByVal table_name As String)
        Try

            Dim cmd As String
            Dim da, da1 As SqlClient.SqlDataAdapter
            Dim dataset_number As DataSet

            Dim count1, count2 As Integer

            ' The rows are sorted by bnumber, so the last row carries the highest value under that
            ' column's sort order. It goes into new_number and h.
            cmd = "select * from" & " " & table_name & " order by bnumber"

            da = New SqlClient.SqlDataAdapter(cmd, CSUD)
            dataset_number = New DataSet
            da.Fill(dataset_number)


            count1 = dataset_number.Tables(0).Rows.Count - 1
            ' An empty table gives new_number 0 and leaves h unchanged.
            If count1 < 0 Then

                new_number = 0
                Exit Sub
            End If


            data_row = dataset_number.Tables(0).Rows(count1)
            new_number = data_row("bnumber")
            h = new_number


            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1854")

        End Try
    End Sub

End Class
