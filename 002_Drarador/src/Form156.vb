' Builds a per-account movement report for one sales agent, or for every account flagged in the
' tree table, over a chosen date range. Each grid row holds an account's ledger debit, credit,
' balance and collection percentage, its invoice, drarador36 and receipt counts, and the last date
' and amount of each. Load fills the agent list and the default dates, and the build button runs
' the per-account queries into DataGridView2 and the footer labels. The radio buttons choose which
' columns show. The print button copies the grid, a template row and an image into report tables
' and opens the report form. The grid's MouseUp stores the clicked account name in mhm, which the
' menu item and double-click use to open that account's ledger.
Imports System.IO
Imports System.Data.SqlClient

Public Class Form156
    ''' <summary>
    ''' Colour table passed to the ToolStrip renderer at load. Because it is a constructor argument
    ''' of ToolStripProfessionalRenderer, it must derive from ProfessionalColorTable.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    Private Sub Form156_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' CDate turns ffdate and new_date into dates. A value that cannot be read as a date
            ' throws, and the catch shows the message, so the agent list below is not filled.
            DateTimePicker1.Value = CDate(ffdate)
            DateTimePicker2.Value = CDate(new_date)
            ComboBox5.Items.Clear()
            ' Only employees flagged agent = 1 are offered. Their ename is later matched against
            ' treetable.trea14 and the agent columns of bill2, drarador36 and bond2.
            strSQL5 = "select * from employee where agent = 1 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                ' The all-agents entry is added inside the loop at i = 0, so it appears only when
                ' at least one agent exists. With no agents the list stays empty, though Text is
                ' still set to that entry below.
                If i = 0 Then
                    ComboBox5.Items.Add("عرض الكل")
                End If
                ComboBox5.Items.Add(data_row5.Item("ename"))
            Next
            ' Preselecting the all-agents entry means a build with no change lists every account
            ' with trea15 = '1', not one agent's accounts.
            ComboBox5.Text = "عرض الكل"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5459")
        End Try
    End Sub
    ''' <summary>
    ''' Shared working fields. Each numbered group of adapter, dataset, row, SQL text and kk serves
    ''' one query level. kk holds the last row index (row count minus one), so -1 means no rows and
    ''' every "For 0 To kk" loop is skipped.
    ''' </summary>
    Private data_adapter5, data_adapter4, data_adapter3 As SqlClient.SqlDataAdapter
    Private data_adapter2, data_adapter1 As SqlClient.SqlDataAdapter
    Private data_set5 As New DataSet, data_set4 As New DataSet, data_set3 As New DataSet
    Private data_set2 As New DataSet, data_set1 As New DataSet
    Private data_row5, data_row4, data_row3 As DataRow
    Private data_row2, data_row1 As DataRow
    Private strSQL5, strSQL4, strSQL3 As String
    Private strSQL2, strSQL1 As String
    Private kk5, kk4, kk3 As Integer
    Private kk2, kk1 As Integer
    ''' <summary>
    ''' The filters are captured when the report is built. Printing reuses strtdate, enddate and the
    ''' totals held here, not the current picker values.
    ''' </summary>
    Private strtdate, enddate, sales_name As String
    Private namee1, namee2, namee3, namee4, namee5, per3 As String
    ''' <summary>
    ''' debt2, cred2, tot2 and per2 are one account's rounded ledger figures. debt22 and cred22 sum
    ''' the rows that are shown, for the footer. tot3, tot5 and tot4 hold the last invoice amount,
    ''' the last drarador36 amount and the last receipt amount.
    ''' </summary>
    Private debt2, debt22, cred2, cred22, tot2, tot3, tot4, tot5, per2 As Decimal
    ''' <summary>
    ''' For each source there is a running distinct count (numm2, numm10, numm6), a current and
    ''' previous number (numm1/numm3, numm9/numm11, numm5/numm7) and a last date (numm4, numm12,
    ''' numm8). The numbers and dates are kept as strings.
    ''' </summary>
    Private numm1, numm3, numm4, numm5, numm7, numm8, numm9, numm11, numm12 As String
    ''' <summary>
    ''' rer is the index of the last grid row written, and it is -1 before any. cr11 is the last
    ''' filled row index found by lap_datagridveiw1 before printing.
    ''' </summary>
    Private numm2, numm6, numm10 As Integer, rer As Integer = -1, cr11 As Integer
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds one grid row per customer account, and the footer totals, for the chosen agent and
    ''' date range. Each account runs four queries (ledger, invoices, drarador36, receipts), so the
    ''' time grows with the number of accounts.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            DataGridView2.Rows.Clear()
            ' rer is reset along with the cleared grid, so the first account written lands at row
            ' index 0.
            rer = -1
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            sales_name = ComboBox5.Text
            ' With the all-agents entry, every account flagged trea15 = '1' is listed. Otherwise
            ' only accounts whose trea14 equals the agent text exactly are listed.
            If sales_name = "عرض الكل" Then
                strSQL1 = "select * from treetable where trea15 = '1'"
            Else
                strSQL1 = "select * from treetable where trea14 = @agent"
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' The parameter is added in both branches. The all-accounts query simply does not
            ' reference it.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@agent", sales_name)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The footer sums restart on every build, so rebuilding never adds to the earlier
            ' totals.
            debt22 = 0
            cred22 = 0
            For i1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i1)
                namee1 = data_row1.Item("anumber")
                namee2 = data_row1.Item("aname")
                namee3 = data_row1.Item("acom")
                namee5 = data_row1.Item("trea14")
                ' The account code acom goes through Modify_table three times, each pass taking
                ' the previous result. The final text is concatenated into the next query as a
                ' table name, so each account is read from its own ledger table.
                namee4 = Modify_table(namee3)
                namee4 = Modify_table(namee4)
                namee4 = Modify_table(namee4)
                ' Only the table name is concatenated. The date bounds are parameters, and both
                ' ends are inclusive.
                strSQL2 = "select * from " & namee4 & " where dedate >=@d1 and dedate <=@d2"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d1", strtdate)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@d2", enddate)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                debt2 = 0
                cred2 = 0
                For i2 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i2)
                    debt2 = debt2 + data_row2.Item("debt")
                    cred2 = cred2 + data_row2.Item("credit")
                Next
                ' The balance is debit minus credit: a debit of 2000 and a credit of 500 give
                ' 1500.
                tot2 = debt2 - cred2
                ' The collection percentage is credit × 100 / debit, so 500 against 2000 gives 25,
                ' shown later as "25%". With a debit of zero or less it is 0, which avoids a
                ' division by zero even when credits exist.
                If debt2 > 0 Then
                    per2 = (cred2 * 100) / debt2
                Else
                    per2 = 0
                End If
                ' Each figure is rounded through the countn format and read back as a number. The
                ' grid, the footer sums and the zero-balance test below all use these rounded
                ' values.
                debt2 = CDbl(Format(debt2, countn))
                cred2 = CDbl(Format(cred2, countn))
                tot2 = CDbl(Format(tot2, countn))
                per2 = CDbl(Format(per2, countn))
                per3 = per2 & "%"
                ' In this branch an empty agent text also selects the unfiltered query.
                If sales_name = "" Or sales_name = "عرض الكل" Then
                    strSQL3 = "Select * from bill2 where acount = @acount and bdate >=@d1 and bdate <=@d2 order by bnumber"
                Else
                    strSQL3 = "select * from bill2 where acount = @acount and agent = @agent and bdate >=@d1 and bdate <=@d2 order by bnumber"
                End If
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", namee3)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@agent", sales_name)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@d1", strtdate)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@d2", enddate)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                numm2 = 0
                numm4 = ""
                tot3 = 0
                ' Distinct invoice numbers are counted by counting changes between consecutive
                ' rows. This depends on the "order by bnumber" above: numbers 7, 7, 8, 8, 8, 9
                ' give 3. The comparison is between string values.
                For i3 = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i3)
                    If i3 = 0 Then
                        numm1 = data_row3.Item("bnumber")
                        numm2 = numm2 + 1
                        numm3 = numm1
                    Else
                        numm1 = data_row3.Item("bnumber")
                        If numm1 <> numm3 Then
                            numm2 = numm2 + 1
                            numm3 = numm1
                        End If
                    End If
                Next
                ' The last row of the ordered set, which has the highest bnumber, supplies the
                ' last invoice date and its price. Val reads only leading numeric text, so a
                ' non-numeric price gives 0. With no invoices, tot3 stays 0 and numm4 stays empty.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    tot3 = Val(data_row3.Item("price"))
                    numm4 = data_row3.Item("bdate")
                End If
                ' This query has no date filter, so every drarador36 record for the account is
                ' counted.
                If sales_name = "" Or sales_name = "عرض الكل" Then
                    strSQL3 = "select * from drarador36 where taa02 = @acount order by taa01"
                Else
                    strSQL3 = "select * from drarador36 where taa02 = @acount and taa09 = @agent order by taa01"
                End If
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", namee3)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@agent", sales_name)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                numm10 = 0
                numm12 = ""
                tot5 = 0
                ' This uses the same consecutive-change count as the invoices, keyed by taa01, and
                ' relies on the query's "order by taa01".
                For i3 = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i3)
                    If i3 = 0 Then
                        numm9 = data_row3.Item("taa01")
                        numm10 = numm10 + 1
                        numm11 = numm9
                    Else
                        numm9 = data_row3.Item("taa01")
                        If numm9 <> numm11 Then
                            numm10 = numm10 + 1
                            numm11 = numm9
                        End If
                    End If
                Next
                ' The last drarador36 row supplies the amount and date that are compared with the
                ' invoice values when the grid row is written.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    tot5 = Val(data_row3.Item("price"))
                    numm12 = data_row3.Item("bdate")
                End If
                If sales_name = "" Or sales_name = "عرض الكل" Then
                    ' Receipts use the same inclusive date parameters. For a single agent they are
                    ' filtered on bon11 instead of an agent column.
                    strSQL3 = "select * from bond2 where acount = @acount and dedate >=@d1 and dedate <=@d2 order by bnumber"
                Else
                    strSQL3 = "select * from bond2 where acount = @acount and bon11 = @agent and dedate >=@d1 and dedate <=@d2 order by bnumber"
                End If
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", namee3)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@agent", sales_name)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@d1", strtdate)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@d2", enddate)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                numm6 = 0
                numm8 = ""
                tot4 = 0
                ' The same consecutive-change count is used, again relying on "order by bnumber".
                For i3 = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i3)
                    If i3 = 0 Then
                        numm5 = data_row3.Item("bnumber")
                        numm6 = numm6 + 1
                        numm7 = numm5
                    Else
                        numm5 = data_row3.Item("bnumber")
                        If numm5 <> numm7 Then
                            numm6 = numm6 + 1
                            numm7 = numm5
                        End If
                    End If
                Next
                ' For receipts the last row supplies its credit, not a price, together with its
                ' dedate.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    tot4 = Val(data_row3.Item("credit"))
                    numm8 = data_row3.Item("dedate")
                End If

                ' An account whose rounded balance is 0 is skipped unless CheckBox1 is checked. A
                ' skipped account also adds nothing to the footer totals.
                If CheckBox1.Checked = False And tot2 = 0 Then
                Else
                    ' The grid was cleared at the start, so each new row is appended after the
                    ' previous one and rer tracks its index.
                    DataGridView2.Rows.Add()
                    rer = rer + 1
                    DataGridView2.Item(0, rer).Value = namee1
                    DataGridView2.Item(1, rer).Value = namee2
                    ' The two last dates are compared as text, and the newer-looking one supplies
                    ' the count, date and amount. An empty date loses to any date. When both are
                    ' equal or empty, the drarador36 values are used.
                    If numm4 > numm12 Then
                        DataGridView2.Item(2, rer).Value = numm2
                        DataGridView2.Item(3, rer).Value = numm4
                        DataGridView2.Item(4, rer).Value = tot3
                    Else
                        DataGridView2.Item(2, rer).Value = numm10
                        DataGridView2.Item(3, rer).Value = numm12
                        DataGridView2.Item(4, rer).Value = tot5
                    End If
                    ' Columns 5–7 always come from receipts, and columns 8–11 always come from the
                    ' ledger sums.
                    DataGridView2.Item(5, rer).Value = numm6
                    DataGridView2.Item(6, rer).Value = numm8
                    DataGridView2.Item(7, rer).Value = tot4
                    DataGridView2.Item(8, rer).Value = debt2
                    DataGridView2.Item(9, rer).Value = cred2
                    DataGridView2.Item(10, rer).Value = tot2
                    DataGridView2.Item(11, rer).Value = per3
                    ' The agent name for the row is written by column name, Column13, not by
                    ' index.
                    DataGridView2.Rows(rer).Cells("Column13").Value = namee5
                    ' Only rows that are shown feed the footer totals.
                    debt22 = debt22 + debt2
                    cred22 = cred22 + cred2
                End If

55:             Sppr(i1, kk1)
                ' ppr is read right after Sppr receives the current and last account index.
                ProgressBar1.Value = ppr

            Next
            ' The footer shows total debit, total credit and their difference: 3000 and 1200 give
            ' 1800.
            Label16.Text = debt22
            Label3.Text = cred22
            Label13.Text = debt22 - cred22
            ' The mode's layout is applied again after building. RadioButton1 shows only Column1,
            ' Column2 and Column11 and hides the footer labels. RadioButton2 adds Column9,
            ' Column10, Column12 and the labels. RadioButton3 shows all twelve columns.
            If RadioButton1.Checked = True Then

                Me.Column1.Visible = True
                Me.Column2.Visible = True
                Me.Column7.Visible = False
                Me.Column3.Visible = False
                Me.Column4.Visible = False
                Me.Column8.Visible = False
                Me.Column5.Visible = False
                Me.Column6.Visible = False
                Me.Column9.Visible = False
                Me.Column10.Visible = False
                Me.Column11.Visible = True
                Me.Column12.Visible = False
                Label12.Visible = False
                Label16.Visible = False
                Label17.Visible = False
                Label3.Visible = False

            ElseIf RadioButton2.Checked = True Then

                Me.Column1.Visible = True
                Me.Column2.Visible = True
                Me.Column7.Visible = False
                Me.Column3.Visible = False
                Me.Column4.Visible = False
                Me.Column8.Visible = False
                Me.Column5.Visible = False
                Me.Column6.Visible = False
                Me.Column9.Visible = True
                Me.Column10.Visible = True
                Me.Column11.Visible = True
                Me.Column12.Visible = True
                Label12.Visible = True
                Label16.Visible = True
                Label17.Visible = True
                Label3.Visible = True

            ElseIf RadioButton3.Checked = True Then

                Me.Column1.Visible = True
                Me.Column2.Visible = True
                Me.Column7.Visible = True
                Me.Column3.Visible = True
                Me.Column4.Visible = True
                Me.Column8.Visible = True
                Me.Column5.Visible = True
                Me.Column6.Visible = True
                Me.Column9.Visible = True
                Me.Column10.Visible = True
                Me.Column11.Visible = True
                Me.Column12.Visible = True
                Label12.Visible = True
                Label16.Visible = True
                Label17.Visible = True
                Label3.Visible = True

            End If
            ' Colouring and numbering run after every row exists, because each walks the whole
            ' grid once.
            Call coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4040")
        Finally
            ' This runs even when a query fails partway through. Rows already added stay in the
            ' grid, while the footer labels keep their previous values.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub

    ''' <summary>
    ''' A double-click reuses the menu item. mhm was already set by the MouseUp of the first click.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Call ToolStripMenuItem1_Click(sender, e)
    End Sub
    Private Sub DataGridView2_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Try
            If DataGridView2.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim col, ir As Integer
            ' With no current cell, for example an empty grid, these reads throw. The handler then
            ' exits quietly and leaves mhm and the menu text unchanged.
            Try
                col = DataGridView2.CurrentCell.ColumnIndex
                ir = DataGridView2.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' Column 1 holds the account name (aname), which ToolStripMenuItem1_Click looks up
                ' in treetable.
                mhm = CStr(DataGridView2.Item(1, ir).Value)
            Catch ex As Exception
                Exit Sub
            End Try
            ' The menu caption names the clicked account. An empty name leaves just the base
            ' caption.
            If mhm = "" Then
                Me.ToolStripMenuItem1.Text = " إظهار دفتر استاذ للحساب "
            Else
                Me.ToolStripMenuItem1.Text = " إظهار دفتر استاذ للحساب  " & mhm
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4288")
        End Try
    End Sub
    ''' <summary>
    ''' mhm is the account name from the last clicked row and is shared by MouseUp and the menu
    ''' item. It is Nothing before any click, and the lookup turns that into "".
    ''' </summary>
    Dim mhm As String
    ''' <summary>
    ''' Writes 1-based numbers into the row headers and skips the new-row placeholder, so three data
    ''' rows get 1, 2 and 3.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView2.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = i.ToString
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Rows alternate Lavender and Ivory, starting with Lavender on row 0, so even indexes are
    ''' Lavender and odd ones Ivory. a6_2 remembers whether the previous row was Lavender.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim a6_2 As Integer
            For i6_2 = 0 To dgv.Rows.Count - 1
                If i6_2 = 0 Then
                    dgv.Rows(i6_2).DefaultCellStyle.BackColor = Color.Lavender
                    a6_2 = 1
                Else
                    If a6_2 = 1 Then
                        dgv.Rows(i6_2).DefaultCellStyle.BackColor = Color.Ivory
                        a6_2 = 0
                    Else
                        dgv.Rows(i6_2).DefaultCellStyle.BackColor = Color.Lavender
                        a6_2 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first empty column-0 cell, scanning at
    ''' most rows 0–1000. For example, three filled rows followed by the new-row placeholder give 2.
    ''' Reading past the last row throws, and the empty catch ends the scan with cr11 at the count
    ''' so far. A grid with no rows gives -1.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try
            cr11 = -1
            For i = 0 To 1000
                If CStr(DataGridView2.Rows(i).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' cr11 must be found first, because the insert loop below runs from 0 to cr11.
            Call lap_datagridveiw1()

            ' The delete is keyed on column hamza40 and tarkhname. Each record inserted below
            ' carries tarkhname in the hamza40 position.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim namee, na1 As String
            ' An empty bas63 or a value of 0 gives the fixed caption. Any other value leaves na1
            ' empty.
            If bas63 = "" Then
                na1 = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    na1 = "برنامج ليبرا للمحاسبة"
                Else
                    na1 = ""
                End If
            End If
            namee = "حركة العملاء للمندوبين"
            ' The template row is the one whose hamza1 equals the report title namee.
            strSQL3 = "select * from hamzatt where hamza1 = @name"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@name", namee)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To cr11
                Dim y1 As Integer = i + 1
                ' When exactly one template row exists (kk3 = 0), its fields hamza1–hamza50 are
                ' copied into each record, with hamza40 replaced by tarkhname. With no template
                ' row or several, those fields are blank.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' After the template fields come the agent text, the end date and then the
                    ' start date, the three footer totals as label text, the 1-based row number
                    ' y1, grid cells 0–11 of row i, na1, and then blank padding.
                    Insert_record_caltevik("caltevik", data_row3.Item("hamza1"), data_row3.Item("hamza2"), data_row3.Item("hamza3"), data_row3.Item("hamza4"), data_row3.Item("hamza5"), data_row3.Item("hamza6"), data_row3.Item("hamza7"), data_row3.Item("hamza8"), data_row3.Item("hamza9"), data_row3.Item("hamza10"), data_row3.Item("hamza11"), data_row3.Item("hamza12"), data_row3.Item("hamza13"), data_row3.Item("hamza14"), data_row3.Item("hamza15"), data_row3.Item("hamza16"), data_row3.Item("hamza17"), data_row3.Item("hamza18"), data_row3.Item("hamza19"), data_row3.Item("hamza20"), data_row3.Item("hamza21"), data_row3.Item("hamza22"), data_row3.Item("hamza23"), data_row3.Item("hamza24"), data_row3.Item("hamza25"), data_row3.Item("hamza26"), data_row3.Item("hamza27"), data_row3.Item("hamza28"), data_row3.Item("hamza29"), data_row3.Item("hamza30"), data_row3.Item("hamza31"), data_row3.Item("hamza32"), data_row3.Item("hamza33"), data_row3.Item("hamza34"), data_row3.Item("hamza35"), data_row3.Item("hamza36"), data_row3.Item("hamza37"), data_row3.Item("hamza38"), data_row3.Item("hamza39"), tarkhname, data_row3.Item("hamza41"), data_row3.Item("hamza42"), data_row3.Item("hamza43"), data_row3.Item("hamza44"), data_row3.Item("hamza45"), data_row3.Item("hamza46"), data_row3.Item("hamza47"), data_row3.Item("hamza48"), data_row3.Item("hamza49"), data_row3.Item("hamza50"), ComboBox5.Text, enddate, strtdate, Label16.Text, Label3.Text, Label13.Text, y1, DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, DataGridView2.Item(2, i).Value, DataGridView2.Item(3, i).Value, DataGridView2.Item(4, i).Value, DataGridView2.Item(5, i).Value, DataGridView2.Item(6, i).Value, DataGridView2.Item(7, i).Value, DataGridView2.Item(8, i).Value, DataGridView2.Item(9, i).Value, DataGridView2.Item(10, i).Value, DataGridView2.Item(11, i).Value, na1, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", ComboBox5.Text, enddate, strtdate, Label16.Text, Label3.Text, Label13.Text, y1, DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, DataGridView2.Item(2, i).Value, DataGridView2.Item(3, i).Value, DataGridView2.Item(4, i).Value, DataGridView2.Item(5, i).Value, DataGridView2.Item(6, i).Value, DataGridView2.Item(7, i).Value, DataGridView2.Item(8, i).Value, DataGridView2.Item(9, i).Value, DataGridView2.Item(10, i).Value, DataGridView2.Item(11, i).Value, na1, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next

            ' The report image is stored before the report file is chosen and Form76 opens.
            Call r_print_photo(namee)
            ' If no radio button is checked, lode_rep keeps whatever value it already had.
            If RadioButton1.Checked = True Then
                lode_rep = "Report172.rdlc"
            ElseIf RadioButton2.Checked = True Then
                lode_rep = "Report205.rdlc"
            ElseIf RadioButton3.Checked = True Then
                lode_rep = "Report206.rdlc"
            End If
            Dim fr As New Form76
            fr.Text = "حركة العملاء للمندوبين"
            fr.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4042")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of hamzaphp with a single image. It uses the photo stored in hamzaph
    ''' for the title r_photo, or the file pp1 &amp; "wph.jpg" otherwise.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try

            Call delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim old_image As System.Drawing.Image = PictureBox1.Image
            ' Stored bytes are used only when exactly one row matches. With no match or several,
            ' the image comes from the file.
            If kk4 = 0 Then
                Dim dataImage As Byte() = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                ' mstream is left open because Image.FromStream needs its stream for as long as
                ' the image is used.
                Dim mstream As New System.IO.MemoryStream(dataImage)
                PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
            Else
                PictureBox1.Image = Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous picture is disposed only after the new one is assigned, so PictureBox1
            ' never holds a disposed image.
            If old_image IsNot Nothing Then old_image.Dispose()
            Dim MemoryStr As New MemoryStream()
            ' The image is saved in its own raw format, so the bytes inserted keep the format of
            ' the stored photo or of the file.
            PictureBox1.Image.Save(MemoryStr, PictureBox1.Image.RawFormat)
            Dim Byte_Img As Byte() = MemoryStr.ToArray()
            MemoryStr.Close()
            Dim ConnStr As New SqlConnection(CSUD)
            Dim SqlComm As New SqlCommand()
            Dim SqlQuery As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim CMD As New SqlCommand(SqlQuery, ConnStr)
            CMD.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = Byte_Img
            ' If the connection cannot open, the exception goes to the outer catch. Once it is
            ' open, Finally closes it whether or not the insert succeeds.
            ConnStr.Open()
            Try
                CMD.ExecuteNonQuery()
            Finally
                ConnStr.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1062")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2. The table and column names are
    ''' concatenated into the SQL, and only the value is a parameter, with Nothing sent as "".
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection opens outside the Try, so an open failure goes to the caller. After it
        ' opens, Finally closes it even when the delete fails.
        oCmd.Connection.Open()
        Dim SqlQuery As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim CMD As New SqlCommand(SqlQuery, oCmd.Connection)
        CMD.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4044")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the given table, because the statement has no where clause.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim SqlQuery As String = "delete from " & table_name
        Dim CMD As New SqlCommand(SqlQuery, oCmd.Connection)
        Try
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the ledger form for the account in mhm. Among treetable rows with that aname and cchek
    ''' other than 2, the last one read is used. tb_book = 1 and nme = acom are set before Form16 is
    ''' shown. With no match, nothing opens.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        strSQL1 = "select * from treetable where aname =@aname AND cchek <> 2 "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@aname", If(mhm, ""))
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            tb_book = 1
            nme = data_row2.Item("acom")
            Dim fr As New Form16
            fr.Show()
        End If
    End Sub


    ''' <summary>
    ''' Applies the column and footer-label layout of whichever radio button is now checked. Mode 1
    ''' shows only Column1, Column2 and Column11. Mode 2 adds Column9, Column10, Column12 and the
    ''' footer labels. Mode 3 shows everything.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = False
            Me.Column10.Visible = False
            Me.Column11.Visible = True
            Me.Column12.Visible = False
            Label12.Visible = False
            Label16.Visible = False
            Label17.Visible = False
            Label3.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        ElseIf RadioButton3.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = True
            Me.Column3.Visible = True
            Me.Column4.Visible = True
            Me.Column8.Visible = True
            Me.Column5.Visible = True
            Me.Column6.Visible = True
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Changing the selection raises CheckedChanged on both the old and the new button. Each
    ''' handler reads the checked button rather than its sender, so both calls apply the same
    ''' layout.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = False
            Me.Column10.Visible = False
            Me.Column11.Visible = True
            Me.Column12.Visible = False
            Label12.Visible = False
            Label16.Visible = False
            Label17.Visible = False
            Label3.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        ElseIf RadioButton3.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = True
            Me.Column3.Visible = True
            Me.Column4.Visible = True
            Me.Column8.Visible = True
            Me.Column5.Visible = True
            Me.Column6.Visible = True
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' This applies the same layout selection as the other two handlers. The result therefore does
    ''' not depend on which button raised the event.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton1.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = False
            Me.Column10.Visible = False
            Me.Column11.Visible = True
            Me.Column12.Visible = False
            Label12.Visible = False
            Label16.Visible = False
            Label17.Visible = False
            Label3.Visible = False
        ElseIf RadioButton2.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = False
            Me.Column3.Visible = False
            Me.Column4.Visible = False
            Me.Column8.Visible = False
            Me.Column5.Visible = False
            Me.Column6.Visible = False
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        ElseIf RadioButton3.Checked = True Then

            Me.Column1.Visible = True
            Me.Column2.Visible = True
            Me.Column7.Visible = True
            Me.Column3.Visible = True
            Me.Column4.Visible = True
            Me.Column8.Visible = True
            Me.Column5.Visible = True
            Me.Column6.Visible = True
            Me.Column9.Visible = True
            Me.Column10.Visible = True
            Me.Column11.Visible = True
            Me.Column12.Visible = True
            Label12.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label3.Visible = True

        End If
    End Sub
End Class
