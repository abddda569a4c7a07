' Runs the voucher entry grid of Form3 and moves between stored vouchers. On each change of
' DataGrid1's current cell, blank amount cells become 0, setting one amount column can zero the
' other, the typed account text in column 2 is resolved against treetable, and the totals of
' column 0 and column 1 go into Label9 to Label12. Label14_Click loads the next voucher number
' from bond1, binds its header fields, fills the grid and the serial and account lists, and
' computes the same totals. get_newlists refreshes only those two lists. The handlers share
' form-level state: lin (last row to total), xx and yy (new-row detection), first, c, d and
' data_row.
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class Form3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Column n and row m of the new current cell drive every branch below. Lookups that resolve an
    ''' account jump to hi to refresh totals. Lookups that list or exactly match an account jump to
    ''' goto3, which ends the handler without totals.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        Dim mxx As String
        Dim sql As String
        Dim ds As New DataSet
        Dim j As Integer
        Dim n, m As Integer
        Dim k As Integer

        n = DataGrid1.CurrentCell.ColumnNumber
        m = DataGrid1.CurrentCell.RowNumber
        k = DataGrid1.CurrentRowIndex
        updat = 1
        ' A row that differs from the one stored in yy at the end of the previous call counts as a
        ' new row. Whichever branch first acts on it clears xx again.
        If yy <> m Then
            xx = 1
        End If
        Dim bed, bok As Boolean
        bed = False
        bok = False
        If n = 1 Then
            bed = True
        End If
        If n = 2 Then
            bok = True
        End If

        ' On a new row below row 0 with neither an account in column 2 nor an amount in column 0,
        ' both amounts are set to 0 and the handler stops. yy is left unchanged, so the next cell
        ' change in this row sets xx to 1 again.
        If xx = 1 And m > 0 And DataGrid1.Item(m, 2).ToString = "" And DataGrid1.Item(m, 0).ToString = "" Then
            xx = 0
            DataGrid1.Item(m, 0) = 0
            DataGrid1.Item(m, 1) = 0

            Exit Sub
        End If

        ' lin only grows here and records the lowest row reached. The totals loop at hi sums rows
        ' 0 through lin.
        If lin < m Then
            lin = m
        End If

        ' Also covers row 0, which the branch above excludes, and new rows that already have an
        ' account.
        If xx = 1 And DataGrid1.Item(m, 0).ToString = "" Then
            DataGrid1.Item(m, 0) = 0
            DataGrid1.Item(m, 1) = 0


        End If
        ' Entering column 1 while column 0 holds a non-zero amount forces column 1 to 0. The next
        ' block mirrors this: entering column 2 while column 1 is non-zero forces column 0 to 0.
        If DataGrid1.Item(m, 0).ToString <> "0" And DataGrid1.Item(m, 0).ToString <> "" And bed = True Then
            DataGrid1.Item(m, 1) = 0

        End If

        If DataGrid1.Item(m, 1).ToString <> "0" And DataGrid1.Item(m, 1).ToString <> "" And bok = True Then
            DataGrid1.Item(m, 0) = 0


        End If


        ' An empty amount cell is written as 0 when the cursor lands on it, so it never stays
        ' blank.
        If n = 1 And DataGrid1.Item(m, 0).ToString = "" Then
            DataGrid1.Item(m, 0) = 0
        End If


        If n = 2 And DataGrid1.Item(m, 1).ToString = "" Then
            DataGrid1.Item(m, 1) = 0
        End If

        ' first is 1 after Label14_Click, so this check applies only while a new voucher is being
        ' entered. ubonda = 0, demo = 1 or round_data = 2 keeps Label20 and MenuItem7 off.
        If lin >= 0 And first = 0 Then
            If ubonda = 0 Or demo = 1 Or round_data = 2 Then

                Label20.Enabled = False
                MenuItem7.Enabled = False
            Else
                Label20.Enabled = True
                MenuItem7.Enabled = True
            End If

        End If


        ' Entering column 3 with no account typed disables the grid and opens GroupBox3 for
        ' searching. Label41 and MenuItem3 are turned off when uacounta is 0.
        If n = 3 And DataGrid1.Item(m, 2).ToString = "" Then
            DataGrid1.Enabled = False
            GroupBox3.Visible = True
            If uacounta = 0 Then
                Label41.Enabled = False
                MenuItem3.Enabled = False
            End If

            GroupBox3.Focus()
            TextBox10.Focus()
            TextBox10.Text = mxx

            Exit Sub
        End If
        ' This runs after the check above, so once lin passes 0 these two controls are enabled
        ' whatever ubonda, demo or round_data hold.
        If lin > 0 And first = 0 Then

            Label20.Enabled = True
            MenuItem7.Enabled = True
        End If


        ' Account lookup on entering column 3 finds treetable rows whose acom contains the trimmed
        ' column 2 text and whose cchek is not 2, ordered by aname. j is the row count minus one,
        ' so j = 0 means one match, j < 0 none and j > 0 several.
        If n = 3 And DataGrid1.Item(m, 2).ToString <> "" Then
            Try

                mxx = DataGrid1.Item(m, 2).ToString.Trim
                sql = "select * from treetable where acom like @acom AND cchek <> 2 order by aname asc"

                Dim cat_adapter As New SqlDataAdapter(sql, CSUD)
                cat_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & mxx & "%")

                cat_adapter.TableMappings.Add("Table", "treetable")
                cat_adapter.Fill(ds)
                Dim table As DataTable = ds.Tables("treetable")
                Dim custDV As DataView = New DataView(table)
                j = ds.Tables("treetable").Rows.Count - 1


                ListBox1.Items.Clear()
                ' A single match replaces the typed text with the full acom and jumps to hi. For
                ' example, typing "bank" when only "bank loans" matches writes "bank loans" into
                ' the cell.
                If j = 0 Then

                    data_row = ds.Tables("treetable").Rows(j)


                    DataGrid1.Item(m, 2) = data_row("acom")

                    DataGrid1.Focus()
                    GoTo hi
                End If
                ' With no match, the search panel opens with the typed text in TextBox10, and the
                ' totals stay as they were.
                If j < 0 Then

                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = mxx
                    TextBox10.Focus()
                    Exit Sub
                End If
                ' With several matches, a row whose acom equals the typed text exactly ends the
                ' handler at goto3 without opening the panel; ListBox1 keeps the names added
                ' before it. Otherwise every match is listed and the panel opens.
                For i = 0 To j
                    data_row = ds.Tables("treetable").Rows(i)
                    If mxx = data_row("acom") Then GoTo goto3
                    ListBox1.Items.Add(data_row("acom"))
                Next
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = mxx
                TextBox10.Focus()
                GoTo goto3
            Catch t As Exception
                MsgBox(t.Message, MsgBoxStyle.Exclamation, "DorroRio - A1874")

            End Try
        End If

        ' Runs the same lookup on entering column 2. Differences: a single match also moves the
        ' current cell to column 2 of row m, and the no-match panel selects the text in TextBox10.
        If n = 2 And DataGrid1.Item(m, 2).ToString <> "" Then
            Try

                mxx = DataGrid1.Item(m, 2).ToString.Trim
                sql = "select * from treetable where acom like @acom AND cchek <> 2  order by aname asc"

                Dim cat_adapter As New SqlDataAdapter(sql, CSUD)
                cat_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & mxx & "%")

                cat_adapter.TableMappings.Add("Table", "treetable")
                cat_adapter.Fill(ds)
                Dim table As DataTable = ds.Tables("treetable")
                Dim custDV As DataView = New DataView(table)
                j = ds.Tables("treetable").Rows.Count - 1

                ListBox1.Items.Clear()
                If j = 0 Then

                    data_row = ds.Tables("treetable").Rows(j)

                    DataGrid1.Item(m, 2) = data_row("acom")
                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(m, 2)
                    GoTo hi
                End If
                If j < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If
                    GroupBox3.Focus()
                    TextBox10.Text = mxx
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                End If
                For i = 0 To j
                    data_row = ds.Tables("treetable").Rows(i)
                    If mxx = data_row("acom") Then GoTo goto3
                    ListBox1.Items.Add(data_row("acom"))
                Next
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                GroupBox3.Focus()
                TextBox10.Text = mxx
                TextBox10.Focus()
                GoTo goto3
            Catch t As Exception
                MsgBox(t.Message, MsgBoxStyle.Exclamation, "DorroRio - A1875")

            End Try
        End If
goto5:
        ' On arrival at a new row that already has account text, the lookup runs once, with xx
        ' cleared first. Unlike the column branches, several matches are all listed, an exact one
        ' included, and control goes on to the end, so yy and the totals are still updated.
        If xx = 1 And DataGrid1.Item(m, 2).ToString <> "" Then
            xx = 0

            Dim sql90 As String
            Dim ds90 As New DataSet

            mxx = DataGrid1.Item(m, 2).ToString.Trim
            ListBox1.Items.Clear()
            sql90 = "select * from treetable where acom like @acom AND cchek <> 2  order by aname asc"

            Try

                Dim data_adapter As SqlDataAdapter = New SqlDataAdapter(sql90, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & mxx & "%")
                data_adapter.TableMappings.Add("Table", "treetable")

                ds90 = New DataSet
                data_adapter.Fill(ds90)
                Dim table As DataTable = ds90.Tables("treetable")
                Dim custDV As DataView = New DataView(table)
                j = ds90.Tables("treetable").Rows.Count - 1
                If j = 0 Then

                    data_row = ds90.Tables("treetable").Rows(j)

                    DataGrid1.Item(m, 2) = data_row("acom")
                    DataGrid1.Focus()
                    GoTo hi
                End If
                ' This exit comes before yy is set, so the next change in this row still counts as
                ' a new row.
                If j < 0 Then
                    DataGrid1.Enabled = False
                    GroupBox3.Visible = True
                    If uacounta = 0 Then
                        Label41.Enabled = False
                        MenuItem3.Enabled = False
                    End If


                    TextBox10.Text = mxx
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                    Exit Sub
                End If
                For i = 0 To j
                    data_row = ds90.Tables("treetable").Rows(i)


                    ListBox1.Items.Add(data_row("acom"))
                Next
                DataGrid1.Enabled = False
                GroupBox3.Visible = True
                If uacounta = 0 Then
                    Label41.Enabled = False
                    MenuItem3.Enabled = False
                End If
                TextBox10.Text = mxx
                TextBox10.Focus()
            Catch t As Exception

                MessageBox.Show(t.Message)
            End Try

        End If
        ' Storing the row here is what lets the next call detect a row change.
        yy = m
        f = DataGrid1.VisibleRowCount
hi:
        ' Sums column 0 into c and column 1 into d for rows 0 to lin, with Val reading blank text
        ' as 0. If a row index past the grid throws, lin drops by one so the next pass stops a row
        ' earlier, and the partial sums are still shown.
        Try
            Dim bb As Integer
            bb = 10

            c = 0
            d = 0
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            For i = 0 To lin

                c = c + Val(DataGrid1.Item(i, 0).ToString)

                d = d + Val(DataGrid1.Item(i, 1).ToString)

            Next
        Catch t As Exception

            lin = lin - 1
        End Try

        ' These totals are unformatted here, while Label14_Click formats them with Format(c,
        ' count).
        Label9.Text = c
        Label10.Text = d
        ' Only one difference label is set. c = 150 and d = 100 puts 50 in Label11; c = 100 and d
        ' = 150 puts -50 in Label12; equal totals show 00.00 in both.
        If c - d > 0 Then
            Label11.Text = c - d

        ElseIf c - d < 0 Then
            Label12.Text = c - d
        Else
            Label11.Text = "00.00"
            Label12.Text = "00.00"
        End If
goto3:
    End Sub


    Private Sub DataGrid1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Leave


    End Sub

    Private Sub DataGrid1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.TextChanged

    End Sub

    ''' <summary>
    ''' Stores the picked date in date1 as year/month/day with slashes and shows it in Label7.
    ''' Binding dedate in Label14_Click can also raise this event.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")


        Label7.Text = date1
    End Sub

    ''' <summary>
    ''' Moves to the next voucher: TextBox1 is incremented and k holds the new number. first = 1
    ''' switches off the enabling logic in the grid's cell handler. When k equals h, Label16 and
    ''' Label14 are disabled.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        Dim me3, newcmd As String
        Dim elm As FieldInfo
        Try

            Me.Cursor = Cursors.WaitCursor
            first = 1
            TextBox1.Text = Val(TextBox1.Text.Trim) + 1
            k = Val(TextBox1.Text.Trim)
            xxxl = 1
            old_number = TextBox1.Text
            Label20.Enabled = False
            Label26.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True
            Label15.Enabled = True
            Label13.Enabled = True
            Label17.Enabled = True
            Label14.Enabled = True
            Label25.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = False
            MenuItem9.Enabled = True

            If k = h Then
                Label16.Enabled = False

                Label14.Enabled = False
            End If


            ' InitializeForm receives the bond1 source and a filter on bkind (the fixed literal)
            ' and on bnumber as formatted by Modify_num. The code below then reads m_FieldInfos
            ' and the m_ clause fields.
            InitializeForm(" ", CSUD, "from bond1", "where bond1.bkind = '" & "قيد " & "' and bond1.bnumber = " & " '" & Modify_num(k) & "'", "", "")
            ' Builds the select list from m_FieldInfos: each DbName, followed by a bracketed alias
            ' when DisplayName differs. me3 starts unassigned, so every entry gets a leading
            ' comma, and Substring(1) removes the first one.
            For Each elm In m_FieldInfos
                me3 = me3 & "," & elm.DbName
                If elm.DbName <> elm.DisplayName Then
                    me3 = me3 & "as [" & elm.DisplayName & "]"

                End If
            Next elm
            me3 = "select " & me3.Substring(1)

            ' The query joins the select list and the from, join, group-by and order-by fields,
            ' separated by spaces.
            newcmd = me3 & " " & m_FromClause & " " & m_JoinClause & " " & m_GroupBy & " " & m_OrderBy
            ' The connection is opened and disposed before the adapter runs, so a connection
            ' failure reaches the Catch before any query.
            Dim connection As SqlClient.SqlConnection
            connection = New SqlClient.SqlConnection(m_ConnectString)
            connection.Open()
            connection.Dispose()

            data_adapter = New SqlClient.SqlDataAdapter(newcmd, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            data_table = data_set.Tables(0)

            ' Binding Label78 and DomainUpDown1 shows bname and brank of the table's current row.
            ' The rank check below reads brank through DomainUpDown1.Text.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")

            ' Each flag (ubonda or demo, ubondd, ubondu, ubondp) turns off one label and its menu
            ' item when it is 0, or when demo is 1.
            If ubonda = 0 Or demo = 1 Then

                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If

            If ubondd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If ubondu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If ubondp = 0 Then
                Label17.Enabled = False
                MenuItem9.Enabled = False
            End If

            ' A voucher whose brank is above urank is not shown: clear_voucher empties the grid,
            ' lists and totals and disables edit, delete and print.
            If urank < Val(DomainUpDown1.Text.Trim) Then
                clear_voucher()
                Exit Sub
            End If
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)
            Dim ato As Integer = data_set.Tables(0).Rows.Count - 1
            ' An empty result disables the four label and menu pairs and re-enables Label16. It
            ' sets lin to -1 so the cell handler's totals loop runs no rows, and the Finally
            ' restores the cursor.
            If ato < 0 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False
                Label17.Enabled = False
                MenuItem9.Enabled = False
                Label16.Enabled = True

                lin = -1
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            TextBox2.DataBindings.Clear()

            TextBox8.DataBindings.Clear()

            ComboBox19.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()
            ' The bound header controls show the first row's dedate, bnote, orderz and bon1.
            ' old_orderz captures orderz right after binding.
            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")


            TextBox2.DataBindings.Add("text", data_table, "bnote")
            TextBox8.DataBindings.Add("text", data_table, "orderz")
            old_orderz = TextBox8.Text
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            ListBox3.Items.Clear()
            ListBox4.Items.Clear()
            If ato < 0 Then
                updat = 0

                Label17.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem9.Enabled = False
            End If
            ' car takes the carde value of the last row.
            data_row = data_set.Tables(0).Rows(ato)


            car = data_row("carde")

            ' ListBox3 and ListBox4 get serial and acount for each row in order, so index i in
            ' both lists matches grid row i, and lin then covers exactly the loaded rows.
            For i = 0 To ato
                data_row = data_set.Tables(0).Rows(i)

                ListBox3.Items.Add(data_row("serial"))
                ListBox4.Items.Add(data_row("acount"))
            Next
            lin = ato
            f = DataGrid1.VisibleRowCount


            c = 0
            d = 0
            Label11.Text = "00.00"
            Label12.Text = "00.00"

            ' Grid cells are added directly here, without Val. For example, rows 100/0 and 0/100
            ' give c = 100 and d = 100, so both difference labels show 00.00.
            For i = 0 To ato
                c = c + DataGrid1.Item(i, 0)

                d = d + DataGrid1.Item(i, 1)

            Next
            Label9.Text = Format(c, count)
            Label10.Text = Format(d, count)
            If c - d > 0 Then
                Label11.Text = Format(c - d, count)
            ElseIf c - d < 0 Then
                Label12.Text = Format(c - d, count)
            Else
                Label11.Text = "00.00"
                Label12.Text = "00.00"

            End If
            ' Clearing the bindings once their values are read detaches these controls from
            ' data_table.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()
            TextBox2.DataBindings.Clear()

            TextBox8.DataBindings.Clear()

            ComboBox19.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()
            Me.Cursor = Cursors.Default


            ' round_data = 2 disables further label and menu pairs on top of the permission
            ' checks.
            If round_data = 2 Then
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False

            End If
        Catch r As Exception

            MsgBox(r.Message, MsgBoxStyle.Exclamation, "DorroRio - A1957")

        Finally
            ' Restores the cursor on every exit, including the early exits after clear_voucher and
            ' for an empty voucher.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reloads ListBox3 and ListBox4 with serial and acount from every bond1 row whose bnumber
    ''' matches Modify_num(hj). Unlike Label14_Click, it applies no bkind filter. An empty result
    ''' leaves both lists empty, and old_number is then reset from TextBox1.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)
        Dim dw As New DataSet
        Dim chc As Integer
        Dim ff As String
        ff = "select * from bond1 where bnumber = " & " '" & Modify_num(hj) & "'"

        Dim data_adapter123 As SqlDataAdapter = New SqlDataAdapter(ff, CSUD)

        dw = New DataSet
        data_adapter123.Fill(dw)

        chc = dw.Tables(0).Rows.Count - 1
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()

        For jk As Integer = 0 To chc
            data_row = dw.Tables(0).Rows(jk)
            ListBox3.Items.Add(data_row("serial"))
            ListBox4.Items.Add(data_row("acount"))

        Next

        old_number = TextBox1.Text
    End Sub
End Class
