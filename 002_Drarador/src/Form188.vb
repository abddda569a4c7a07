' Builds an invoice aging grid, either for every bill2 invoice flagged bill45 = '1' or for one
' account picked through a suggestion list, and exports that grid to a report table. Typing in
' TextBox1 looks up treetable acom values and ListBox2 feeds the chosen one back.
' ToolStripButton1_Click then fills DataGridView1, counts each invoice's age in days up to today,
' and for an account spreads its net ledger balance over the invoices, oldest first. The colours,
' totals labels and Label11 are all written in that same run. ToolStripButton2_Click reads the
' grid, those labels and the strtdate/enddate fields left by the last run, writes one caltevik row
' per grid row, stores the header image through r_print_photo and opens Form76 with
' Report195.rdlc.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting
Imports System.IO
Imports DevComponents
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports System.Management
Imports System.Drawing


Public Class Form188
    ''' <summary>
    ''' Adapters, data sets, rows, query strings and kk counters go together by their trailing
    ''' number; a method reuses one numbered set for each query it runs, replacing the adapter and
    ''' data set every time.
    ''' </summary>
    Private data_adapter7 As SqlDataAdapter
    Private data_adapter6 As SqlDataAdapter
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set7 As New DataSet
    Private data_set6 As New DataSet
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row As DataRow
    Private data_row7 As DataRow
    Private data_row6 As DataRow
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow

    Private data_row2 As DataRow
    Private data_row1 As DataRow

    Private strSQL7 As String
    Private strSQL6 As String
    Private strSQL5 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String


    ''' <summary>
    ''' Each kk holds a result's row count minus one, so it is -1 for an empty result and is used
    ''' directly as the upper bound of a For loop.
    ''' </summary>
    Private kk7 As Integer
    Private kk6 As Integer
    Private kk5 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer


    ''' <summary>
    ''' Written as yyyy/MM/dd text by each ToolStripButton1_Click; ToolStripButton2_Click exports
    ''' these stored values, not the current picker values, so the export carries the dates of the
    ''' last search.
    ''' </summary>
    Dim strtdate, enddate As String
    ''' <summary>
    ''' Passed to ToolStripProfessionalRenderer, so MenuColoring acts as the toolbar's colour table.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Index of the last grid row written during a search; it is reset to -1 so the first Rows.Add
    ''' makes it 0.
    ''' </summary>
    Dim rer As Integer

    Private Sub Form188_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The 200 blank rows only give an empty striped and numbered grid on open; the first
            ' search clears them.
            DataGridView1.Rows.Add(200)

            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4382")

        End Try
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Entering ListBox2 raises ListBox2_Enter, which preselects the first suggestion or
        ' accepts a lone one at once.
        If e.KeyCode = Keys.Down Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 68
            ' The counter starts at 1 and advances only for real rows, so the uncommitted new row
            ' at the bottom gets no number.
            Dim ctr As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If r.IsNewRow = False Then
                    r.HeaderCell.Value = ctr.ToString
                    ctr += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim rr As Integer
            ' rr remembers the colour just used, 1 after Lavender and 0 after White, so rows 0, 2,
            ' 4 are Lavender and rows 1, 3, 5 are White.
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    rr = 1
                ElseIf rr = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    rr = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    rr = 1
                End If


            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try

            ' The list is cleared on every keystroke, so suggestions never pile up from earlier
            ' text.
            Dim text As String = TextBox1.Text.Trim()
            ListBox2.Items.Clear()

            If text = "" Then
                ListBox2.Visible = False ' Hide any existing lists.
                Exit Sub
            End If

            ' Exactly one exact match (kk1 = 0) means the text is already a complete account, so
            ' the list stays hidden; zero or several exact matches fall through to the substring
            ' search.
            strSQL1 = "select * from treetable where acom =@acom and cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If

            ' The typed text is a parameter and the % wildcards are joined inside SQL, so the
            ' user's text is never concatenated into the query.
            strSQL1 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4384")

        End Try
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave

        Try
            ListBox2.Items.Clear()
            Dim text As String = TextBox1.Text.Trim()
            If text = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If

            strSQL1 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = '1'  order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Text that matches no active account is cleared and focus is pulled back; setting the
            ' text to empty also fires TextChanged, which hides the list again.
            If kk1 < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()
                ListBox2.Visible = False
                TextBox1.Text = ""
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ' Moving focus into the list raises ListBox2_Enter, so a single match goes
                ' straight into TextBox1 and the list is hidden.
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4383")

        End Try

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try

            ListBox2.Items.Clear()

            ' Lists every active account with no filter, in the same aname order as the typed
            ' search.
            strSQL1 = "select * from treetable where cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox2.Visible = False
            ElseIf kk1 >= 0 Then
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row1("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4385")

        End Try

    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        ' Setting TextBox1.Text raises TextChanged, which runs the lookup again; an exact single
        ' match keeps the list hidden. Focus then moves to the search button.
        TextBox1.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
        ToolStripButton1.Select()
    End Sub
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        ' The first item is always preselected so Enter has something to accept; with only one
        ' item it is accepted at once.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' Enter takes the same path as a double-click; Escape drops the list and returns to the
        ' text box with its text selected.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim strsearch As String
            ' A new DateTimePicker starts at the current date and time, so kamel1 below is today's
            ' date; dafter is then reused as a day-by-day counter for each invoice.
            Dim dafter As New DateTimePicker
            Dim retrntdtae As String
            Dim nrr As Integer = 0
            Dim abc As String


            Cursor = Cursors.WaitCursor
            ' Removes the placeholder rows and any earlier result, which is why rer restarts at
            ' -1.
            DataGridView1.Rows.Clear()
            ' Dates are compared as yyyy/MM/dd text; that format is fixed-width and zero-padded,
            ' so text order matches date order, which the day-count loops rely on.
            Dim kamel1 As String = Format((dafter.Value), "yyyy/MM/dd")
            strtdate = Format((DateTimePicker1.Value), "yyyy/MM/dd")
            enddate = Format((DateTimePicker2.Value), "yyyy/MM/dd")

            rer = -1
            Label7.Text = 0



            strsearch = TextBox1.Text.Trim()
            ' With no account chosen, Column12 and Column3 are hidden and cells 7 and 8 are fixed
            ' at 0, because no balance is spread in this branch.
            If strsearch = "" Then
                Column12.Visible = False
                Column3.Visible = False
                strSQL1 = "select * from bill2 where bill45 = '1' "
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                Dim tot As Decimal = 0
                Dim tot1 As Decimal = 0
                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Item(0, rer).Value = Val(data_row1("bnumber"))
                    DataGridView1.Item(1, rer).Value = data_row1("scubnum")
                    DataGridView1.Item(2, rer).Value = data_row1("declaration")
                    DataGridView1.Item(3, rer).Value = data_row1("bdate")
                    ' An empty bill13 is shown as 0 rather than blank.
                    If data_row1("bill13") = "" Then
                        DataGridView1.Item(4, rer).Value = 0
                    Else
                        DataGridView1.Item(4, rer).Value = data_row1("bill13")
                    End If
                    DataGridView1.Item(5, rer).Value = data_row1("bill14")
                    DataGridView1.Item(6, rer).Value = data_row1("price")
                    DataGridView1.Item(7, rer).Value = 0
                    DataGridView1.Item(8, rer).Value = 0
                    dafter.Value = CDate(data_row1("bdate"))
                    nrr = 0
                    ' Counts the days from bdate to today, both ends included, one day per step.
                    ' With bdate two days before today, nrr is 1, then 2 on the next day, then 3
                    ' on today and the loop exits. A bdate of today or later gives 1. The large
                    ' upper bound only caps the loop; the Exit For lines end it.
                    For z As Integer = 0 To 1000000000
                        If z = 0 Then nrr = 1
                        dafter.Value = dafter.Value.AddDays(+1)
                        retrntdtae = Format((dafter.Value), "yyyy/MM/dd")
                        If retrntdtae < kamel1 Then nrr = nrr + 1
                        If retrntdtae = kamel1 Then
                            nrr = nrr + 1
                            Exit For
                        End If
                        If retrntdtae > kamel1 Then Exit For
                    Next
                    DataGridView1.Item(9, rer).Value = nrr


                    DataGridView1.Item(10, rer).Value = data_row1("bill40")
                    DataGridView1.Item(11, rer).Value = data_row1("place")
                    ' Rows whose day count is below bill13 turn green and add to tot; all others
                    ' turn red and add to tot1. An empty bill13 has Val 0, and nrr is at least 1,
                    ' so such rows are always red.
                    If nrr < Val(data_row1("bill13")) Then
                        DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.DarkGreen
                        tot = tot + data_row1("price")
                    Else
                        DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.Red
                        tot1 = tot1 + data_row1("price")
                    End If
                Next
                ' Totals are formatted with the shared countn pattern and then turned back into
                ' numbers for display: Label19 holds the red total, Label5 the green total and
                ' Label27 both.
                Label19.Text = CDbl(Format(tot1, countn))
                Label5.Text = CDbl(Format(tot, countn))
                Label27.Text = CDbl(Format(tot + tot1, countn))
            Else
                Column12.Visible = True
                Column3.Visible = True
                Dim strsearch1 As String
                ' The account text goes through Modify_table three times to get the table name
                ' queried below; QuoteTableName then brackets it before it is joined into the SQL.
                ' The date bounds are joined in as text.
                strsearch1 = Modify_table(strsearch)
                strsearch1 = Modify_table(strsearch1)
                strsearch1 = Modify_table(strsearch1)
                strsearch1 = QuoteTableName(strsearch1)

                ' Every entry before the start date adds debt minus credit to old2. For example,
                ' debts of 500 and 200 and a credit of 300 give 400.
                strSQL3 = "select * from " & strsearch1 & " where dedate < '" & (strtdate) & "' order by dedate ,orderz"


                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                Dim old2 As Decimal = 0
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    old2 = old2 + (Val(data_row3("debt")) - (Val(data_row3("credit"))))
                Next

                ' A non-zero prior balance becomes a blue first row dated at the start date, with
                ' the amount in cells 6 and 8.
                If old2 <> 0 Then
                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Item(0, rer).Value = ""
                    DataGridView1.Item(1, rer).Value = ""
                    DataGridView1.Item(2, rer).Value = ("رصيد سابق")
                    DataGridView1.Item(3, rer).Value = (strtdate)
                    DataGridView1.Item(4, rer).Value = ""
                    DataGridView1.Item(5, rer).Value = ""
                    DataGridView1.Item(6, rer).Value = (old2)
                    DataGridView1.Item(7, rer).Value = 0
                    DataGridView1.Item(8, rer).Value = (old2)
                    DataGridView1.Item(9, rer).Value = ""
                    DataGridView1.Item(10, rer).Value = ""
                    DataGridView1.Item(11, rer).Value = ""
                    DataGridView1.Item(12, rer).Value = ""
                    DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.Blue

                End If


                ' In range, debt minus credit builds olx until an acunt7 = 'i1' entry is met while
                ' olx is non-zero. That entry's date goes to abc, a blue row shows olx, and the
                ' scan stops. While olx is zero, i1 entries only update abc, so abc ends as the
                ' stopping entry's date or the last i1 date.
                strSQL3 = "select * from " & strsearch1 & " where dedate >= '" & (strtdate) & "'  and dedate <= '" & (enddate) & "' order by dedate ,orderz"


                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                Dim olx As Decimal = 0
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If data_row3("acunt7") <> "i1" Then
                        olx = olx + (Val(data_row3("debt")) - (Val(data_row3("credit"))))
                    Else
                        abc = data_row3("dedate")
                        If olx <> 0 Then
                            DataGridView1.Rows.Add()
                            rer = rer + 1
                            DataGridView1.Item(0, rer).Value = ""
                            DataGridView1.Item(1, rer).Value = ""
                            DataGridView1.Item(2, rer).Value = ("رصيد اخر حتى تاريخ")
                            DataGridView1.Item(3, rer).Value = data_row3("dedate")
                            DataGridView1.Item(4, rer).Value = ""
                            DataGridView1.Item(5, rer).Value = ""
                            DataGridView1.Item(6, rer).Value = (olx)
                            DataGridView1.Item(7, rer).Value = 0
                            DataGridView1.Item(8, rer).Value = (olx)
                            DataGridView1.Item(9, rer).Value = ""
                            DataGridView1.Item(10, rer).Value = ""
                            DataGridView1.Item(11, rer).Value = ""
                            DataGridView1.Item(12, rer).Value = ""
                            DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.Blue
                            Exit For

                        End If


                    End If

                Next

                ' old23 is the balance carried ahead of the invoices; it is shown in Label2 and
                ' added into Label27.
                Dim old23 As Decimal = old2 + olx

                ' Sums debits and credits separately from abc to the end date, leaving out i1 and
                ' i2 entries. lastx3 is their net, the amount spread over the invoices below; the
                ' Decimals start at 0 by default.
                strSQL3 = "select * from " & strsearch1 & " where acunt7 <> 'i1' and acunt7 <> 'i2' and dedate >= '" & (abc) & "'  and dedate <= '" & (enddate) & "' order by dedate ,orderz"


                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                Dim lastx1, lastx2, lastx3 As Decimal
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    Dim last1 As New Decimal(Val(data_row3("debt")))
                    Dim last2 As New Decimal(Val(data_row3("credit")))
                    lastx1 = lastx1 + last1
                    lastx2 = lastx2 + last2

                Next
                lastx3 = lastx1 - lastx2

                ''''''''''''''''''''''''From bill 2'''''''''''''
                strSQL1 = "select * from bill2 where bill16 = 'i1' and bill45 = '1' and acount=@acount and bdate >= '" & (strtdate) & "'  and bdate <= '" & (enddate) & "' order by bdate ,orderz"
                ' The account text is bound as a parameter here; the bdate order makes the
                ' allocation run from the oldest invoice first.
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acount", strsearch)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1


                Dim tot As Decimal = 0
                Dim tot1 As Decimal = 0

                For i As Integer = 0 To kk1


                    data_row1 = data_set1.Tables(0).Rows(i)
                    If i = 0 Then
                        ' Label7 is only written when at least one invoice row comes back. With no
                        ' invoices it keeps the 0 set at the start of the run.
                        Label7.Text = Math.Abs(lastx3)
                    End If

                    ' The aa values are Strings, so every cell in this branch receives text
                    ' converted from the row values.
                    Dim aa1, aa2, aa3, aa4, aa5, aa6, aa7, aa8, aa9, aa10, aa11, aa12, aa13 As String

                    aa1 = Val(data_row1("bnumber"))
                    aa2 = data_row1("scubnum")
                    aa3 = data_row1("declaration")
                    aa4 = data_row1("bdate")
                    If data_row1("bill13") = "" Then
                        aa5 = 0
                    Else
                        aa5 = data_row1("bill13")
                    End If
                    aa6 = data_row1("bill14")
                    aa7 = data_row1("price")
                    ' The absolute net is used up invoice by invoice. With lastx3 = -150 and
                    ' prices 100, 80 and 40, the results are covered 100, left 0 (lastx3 becomes
                    ' 50); covered 50, left -30 (lastx3 becomes 0); covered 0, left -40. Cell 7
                    ' gets the covered part and cell 8 the remainder, which is zero or negative.
                    If Math.Abs(lastx3) >= data_row1("price") Then

                        aa8 = data_row1("price")


                        lastx3 = Math.Abs(lastx3) - data_row1("price")
                        aa9 = 0
                    Else
                        aa8 = Math.Abs(lastx3)
                        lastx3 = Math.Abs(lastx3) - data_row1("price")

                        aa9 = lastx3
                        lastx3 = 0
                    End If


                    ' Same inclusive day count as in the unfiltered branch.
                    dafter.Value = CDate(data_row1("bdate"))
                    nrr = 0
                    For z As Integer = 0 To 1000000000
                        If z = 0 Then nrr = 1
                        dafter.Value = dafter.Value.AddDays(+1)
                        retrntdtae = Format((dafter.Value), "yyyy/MM/dd")
                        If retrntdtae < kamel1 Then nrr = nrr + 1
                        If retrntdtae = kamel1 Then
                            nrr = nrr + 1
                            Exit For
                        End If
                        If retrntdtae > kamel1 Then Exit For

                    Next

                    aa10 = nrr


                    aa11 = data_row1("bill40")

                    aa12 = data_row1("place")
                    aa13 = data_row1("agent")

                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Item(0, rer).Value = aa1
                    DataGridView1.Item(1, rer).Value = (aa2)
                    DataGridView1.Item(2, rer).Value = (aa3)
                    DataGridView1.Item(3, rer).Value = (aa4)
                    DataGridView1.Item(4, rer).Value = (aa5)
                    DataGridView1.Item(5, rer).Value = (aa6)
                    DataGridView1.Item(6, rer).Value = (aa7)
                    DataGridView1.Item(7, rer).Value = (aa8)
                    DataGridView1.Item(8, rer).Value = (aa9)
                    DataGridView1.Item(9, rer).Value = (aa10)
                    DataGridView1.Item(10, rer).Value = (aa11)
                    DataGridView1.Item(11, rer).Value = (aa12)
                    DataGridView1.Item(12, rer).Value = (aa13)


                    ' Same colour and total rule as the unfiltered branch.
                    If nrr < Val(data_row1("bill13")) Then
                        DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.DarkGreen
                        tot = tot + data_row1("price")
                    Else
                        DataGridView1.Rows(rer).DefaultCellStyle.ForeColor = Color.Red
                        tot1 = tot1 + data_row1("price")
                    End If


                Next

                ' Only this branch writes Label2; the unfiltered branch leaves it as it was.
                Label2.Text = CDbl(Format(old23, countn))

                Label19.Text = CDbl(Format(tot1, countn))
                Label5.Text = CDbl(Format(tot, countn))
                ' Only here does Label27 include the carried balance old23 as well as both invoice
                ' totals.
                Label27.Text = CDbl(Format(tot + tot1 + old23, countn))


            End If

            ' Label11 is the grand total less the spread balance in Label7. With no account
            ' searched, Label7 stays at the 0 set at the start, so Label11 equals Label27.
            Label11.Text = Val(Label27.Text) - Val(Label7.Text)

            ' Striping and numbering are redone because every row was added after the last pass.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4386")
        Finally
            ' Restores the cursor even when the search fails partway.
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' QuoteIdentifier wraps the name in square brackets and doubles any closing bracket inside it,
    ''' so the whole string is read as one identifier.
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        Using builder As New SqlCommandBuilder()
            Return builder.QuoteIdentifier(name)
        End Using
    End Function

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. Only the value is a parameter; the
    ''' table and column names are joined in as text. The connection sits in the shared oCmd and is
    ''' closed in Finally whether the delete succeeds or not.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim str31 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim com = New SqlCommand(str31, oCmd.Connection)
        com.Parameters.AddWithValue("@t2", t2)
        Try
            com.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of table_name; 48 is the numeric value of MsgBoxStyle.Exclamation.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim str31 As String = "delete from " & table_name
        Dim com = New SqlCommand(str31, oCmd.Connection)
        Try
            com.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first empty cell 0. For cells "5", "7",
    ''' "", cr11 ends at 1. If every row is filled, Rows(i) fails one past the end, the empty Catch
    ''' swallows it, and cr11 is Count - 1.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i As Integer = 0 To 1000000000
                If CStr(DataGridView1.Rows(i).Cells(0).Value) = "" Then
                    Exit For
                End If

                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Highest grid row index to export; lap_datagridveiw1 or ToolStripButton2_Click sets it.
    ''' </summary>
    Dim cr11 As Integer
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim r11x As String
            Dim t_name1 As String
            ' The export covers rows 0 to Count - 2, so it leaves out the final grid row.
            cr11 = DataGridView1.Rows.Count - 2
            ' The key tarkhname is the same value each inserted row carries in the place after
            ' hamza39, so this call targets the rows from an earlier export under that key.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' When bas63 is empty or 0, a fixed Arabic title is sent with every row; otherwise the
            ' title is blank.
            If bas63 = "" Then
                t_name1 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                t_name1 = "برنامج ليبرا للمحاسبة"

            Else
                t_name1 = ""

            End If



            r11x = "تقرير اعمار ذمم الفواتير"
            ' The settings row is matched on the fixed report title and the current user; r11x is
            ' a constant, so joining it into the SQL only adds that fixed text.
            query3 = "select * from hamzatt where hamza1 = '" & (r11x) & "' and hamza15 = @user_name"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim r8, r88 As Integer
            For r8 = 0 To cr11
                r88 = r8 + 1

                ' Only a single settings row is copied. Its hamza1 to hamza50 fill the first 50
                ' values, with tarkhname in place of hamza40. Any other count sends blanks there
                ' instead.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik",
                data_row("hamza1"),
                data_row("hamza2"),
                data_row("hamza3"),
                data_row("hamza4"),
                data_row("hamza5"),
                     data_row("hamza6"),
                     data_row("hamza7"),
                     data_row("hamza8"),
                     data_row("hamza9"),
                     data_row("hamza10"),
               data_row("hamza11"),
               data_row("hamza12"),
               data_row("hamza13"),
               data_row("hamza14"),
               data_row("hamza15"),
               data_row("hamza16"),
                data_row("hamza17"),
                data_row("hamza18"),
                        data_row("hamza19"),
                        data_row("hamza20"),
                     data_row("hamza21"),
                     data_row("hamza22"),
                     data_row("hamza23"),
                data_row("hamza24"),
                data_row("hamza25"),
               data_row("hamza26"),
               data_row("hamza27"),
                data_row("hamza28"),
              data_row("hamza29"),
             data_row("hamza30"),
              data_row("hamza31"),
               data_row("hamza32"),
               data_row("hamza33"),
               data_row("hamza34"),
                data_row("hamza35"),
                data_row("hamza36"),
                data_row("hamza37"),
                data_row("hamza38"),
                data_row("hamza39"),
                       tarkhname,
                        data_row("hamza41"),
                        data_row("hamza42"),
                          data_row("hamza43"),
                          data_row("hamza44"),
                         data_row("hamza45"),
                         data_row("hamza46"),
                         data_row("hamza47"),
                         data_row("hamza48"),
                         data_row("hamza49"),
                         data_row("hamza50"),
        t_name1,
        TextBox1.Text.Trim(),
        strtdate,
        enddate,
         DataGridView1.Rows(r8).Cells("Column4").Value,
                       DataGridView1.Rows(r8).Cells("Column10").Value,
                           DataGridView1.Rows(r8).Cells("Column9").Value,
                 DataGridView1.Rows(r8).Cells("Column1").Value,
                             DataGridView1.Rows(r8).Cells("Column7").Value,
                             DataGridView1.Rows(r8).Cells("Column5").Value,
                          DataGridView1.Rows(r8).Cells("Column2").Value,
                         DataGridView1.Rows(r8).Cells("Column12").Value,
                        DataGridView1.Rows(r8).Cells("Column3").Value,
                         DataGridView1.Rows(r8).Cells("Column13").Value,
                          DataGridView1.Rows(r8).Cells("Column6").Value,
                         DataGridView1.Rows(r8).Cells("Column11").Value,
                        DataGridView1.Rows(r8).Cells("Column14").Value,
                        r88,
                Label2.Text,
                Label19.Text,
                Label5.Text,
                Label27.Text,
                Label7.Text,
                Label11.Text,
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "")
                Else
                    ' Same layout with blank settings: 39 blanks, tarkhname, then 10 blanks, so
                    ' the later values fall in the same places as in the call above.
                    Insert_record_caltevik("caltevik",
    "", "", "", "", "", "", "", "", "", "",
    "", "", "", "", "", "", "", "", "", "",
    "", "", "", "", "", "", "", "", "", "",
    "", "", "", "", "", "", "", "", "",
    tarkhname,
    "", "", "", "", "", "", "", "", "", "",
    t_name1,
     TextBox1.Text.Trim(),
        strtdate,
        enddate,
         DataGridView1.Rows(r8).Cells("Column4").Value,
                       DataGridView1.Rows(r8).Cells("Column10").Value,
                           DataGridView1.Rows(r8).Cells("Column9").Value,
                 DataGridView1.Rows(r8).Cells("Column1").Value,
                             DataGridView1.Rows(r8).Cells("Column7").Value,
                             DataGridView1.Rows(r8).Cells("Column5").Value,
                          DataGridView1.Rows(r8).Cells("Column2").Value,
                         DataGridView1.Rows(r8).Cells("Column12").Value,
                        DataGridView1.Rows(r8).Cells("Column3").Value,
                         DataGridView1.Rows(r8).Cells("Column13").Value,
                          DataGridView1.Rows(r8).Cells("Column6").Value,
                         DataGridView1.Rows(r8).Cells("Column11").Value,
                        DataGridView1.Rows(r8).Cells("Column14").Value,
                        r88,
                Label2.Text,
                Label19.Text,
                Label5.Text,
                Label27.Text,
                Label7.Text,
                Label11.Text,
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "")
                End If
            Next
            ' The header image is stored before the viewer opens, and lode_rep is set to the
            ' report file before Form76 is created.
            r_print_photo(r11x)
            lode_rep = "Report195.rdlc"
            Dim FR2 = New Form76
            FR2.Text = "معاينة دفتر الاستاذ"
            FR2.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1867")
        End Try
    End Sub
    ''' <summary>
    ''' Puts one image into hamzaphp for the report: the hamzaph image stored under r_photo if there
    ''' is exactly one, otherwise the wph.jpg file.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try

            Dim arrPicture As Byte()
            Dim oConn1 As SqlConnection
            Dim sSQL1 As String
            Dim oCmd1 As SqlCommand

            ' Emptying hamzaphp first means a successful insert leaves it holding only this image.
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk14 As Integer = data_set4.Tables(0).Rows.Count - 1

            ' The old image is detached before it is disposed, so the PictureBox never paints a
            ' disposed image.
            If PictureBox1.Image IsNot Nothing Then
                Dim oldImage As Image = PictureBox1.Image
                PictureBox1.Image = Nothing
                oldImage.Dispose()
            End If

            ' No match or several matches both fall back to the file named by pp1 followed by
            ' wph.jpg.
            If kk14 = 0 Then


                Dim ar1() As Byte = data_set4.Tables(0).Rows(kk14).Item("photo")
                ' mstream1 stays open because a GDI+ image read from a stream needs that stream
                ' for as long as the image is used, including the Save below.
                Dim mstream1 As New System.IO.MemoryStream(ar1)
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(mstream1)


            Else
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 & "wph.jpg")))
            End If

            ' The image is encoded again in its own RawFormat into a byte array, whichever source
            ' it came from.
            Dim ms1 As New MemoryStream()
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            arrPicture = ms1.ToArray()
            ms1.Close()
            oConn1 = New SqlConnection(CSUD)
            oCmd1 = New SqlCommand
            ' The bytes go in as an Image-typed parameter inside a Try that always closes the
            ' connection.
            sSQL1 = "INSERT INTO hamzaphp(" & "Photo" & ")VALUES (@Photo)"
            Dim cmd As New SqlCommand(sSQL1, oConn1)
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrPicture
            Try
                oConn1.Open()
                cmd.ExecuteNonQuery()
            Finally
                oConn1.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1062")
        End Try
    End Sub

End Class
