' Builds a month-by-month balance analysis for one ledger account and passes it to a report
' preview. The user picks an account in TextBox1, and ListBox2 offers suggestions drawn from
' treetable. Process1_Exited, which ToolStripButton1 runs, walks the chosen months and calls fra
' once per month; fra appends a grid row with opening balance, debit, credit, ratios and closing
' balance, all read from the account's own table. fra and Process1_Exited share the form fields y,
' row_i, doodd, date_first, rep_deb and rep_cre. So row_i and the totals must be reset before the
' first fra call, and doodd must be 1 only for the first month. ToolStripButton4 copies the
' finished grid and summary labels into the caltevik table, stores an image in hamzaphp and opens
' the preview form.
Imports System.Data
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports System.IO

Public Class Form207
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer on load.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' The numbered adapter, dataset, row, SQL and count fields are query slots reused across
    ''' handlers; each kk field holds the last row index, so -1 means no rows and 0 means exactly
    ''' one.
    ''' </summary>
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Private strSQL5 As String
    Private strSQL4 As String
    Private strSQL3 As String
    Private strSQL2 As String
    Private strSQL1 As String
    Private kk5 As Integer
    Private kk4 As Integer
    Private kk3 As Integer
    Private kk2 As Integer
    Private kk1 As Integer
    ''' <summary>
    ''' Index of the last row fra added to DataGridView2; Process1_Exited resets it to -1 so the
    ''' first Rows.Add lands at index 0.
    ''' </summary>
    Public row_i As Integer = -1
    Dim strtdate As String
    Dim enddate As String
    ''' <summary>
    ''' Year string for the month being processed; Process1_Exited sets it and fra writes it into
    ''' Column5.
    ''' </summary>
    Dim y As String
    Dim mm As String
    ''' <summary>
    ''' Running debit and credit totals across all months of one run, plus the first opening balance
    ''' when CheckBox1 is ticked; they feed the summary labels.
    ''' </summary>
    Dim rep_deb As Decimal
    Dim rep_cre As Decimal
    ''' <summary>
    ''' Index of the last grid row with a non-empty first cell, set by lap_datagridveiw2 and used as
    ''' the upper bound when exporting rows.
    ''' </summary>
    Dim cr12 As Integer
    ''' <summary>
    ''' 1 while fra processes the first month of a run, 0 afterwards; it decides how the opening
    ''' balance is taken.
    ''' </summary>
    Dim doodd As Integer
    ''' <summary>
    ''' Start date of the first month, recorded by fra when CheckBox1 is clear, so later months sum
    ''' only the movement since then.
    ''' </summary>
    Dim date_first As String
    Private Sub Form207_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker2.Value = Now
            ' Takes the first eight characters of ffdate and appends "01"; for a value shaped
            ' yyyy/MM/dd this gives the first day of that month as the default start, relying on
            ' implicit string-to-date conversion.
            Dim left_date As String = ffdate.Substring(0, 8)
            DateTimePicker1.Value = left_date & "01"
            DateTimePicker1.Value = DateTimePicker1.Value
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4528")
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the typed account when focus leaves. An exact single match in treetable is kept as
    ''' is; otherwise a substring search decides between clearing the box, filling in the one match,
    ''' or opening the suggestion list.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            ListBox2.Items.Clear()
            Dim acount As String = TextBox1.Text.Trim
            If acount = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ' Rows with cchek = 2 are excluded from every account lookup in this form.
            strSQL2 = "select * from treetable " & _
                                            "where acom = @acom AND cchek <> 2 order by aname asc"
            data_adapter2 = New Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", acount)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one exact match, so the text is already a valid account; zero
            ' or several exact matches fall through to the wider search.
            If kk2 = 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from treetable " & _
                                 "where acom like '%' + @acom + '%' AND cchek <> 2  order by aname asc"
            data_adapter2 = New Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", acount)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' No substring match either, so the entry is discarded.
            If kk2 < 0 Then
                TextBox1.Focus()
                TextBox1.SelectAll()
                ListBox2.Visible = False
                TextBox1.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Assigning Text raises TextChanged, which re-runs the substring query and fills
                ' the list again.
                TextBox1.Text = data_row2("acom")
            ElseIf kk2 > 0 Then
                For i2 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i2)
                    ListBox2.Items.Add(data_row2("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Select()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4530")
        End Try
    End Sub
    ''' <summary>
    ''' Refreshes the suggestion list on every edit with a substring match on acom, without moving
    ''' focus, so typing can continue.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim acount As String = TextBox1.Text.Trim
            If acount = "" Then
                ListBox2.Visible = False
                Exit Sub
            Else
                ListBox2.Items.Clear()
                strSQL1 = "select * from treetable " & _
                                                        "where acom like '%' + @acom + '%' AND cchek <> 2 order by aname asc"
                data_adapter2 = New Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", acount)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                If kk2 >= 0 Then
                    For i1 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i1)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4529")
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter hands focus to the list, where ListBox2_Enter preselects the first item or accepts
        ' it if it is the only one.
        If e.KeyChar = Chr(13) Then ' If Enter key is pressed.
            ListBox2.Select()
            ListBox2.Focus()
        End If
        If e.KeyChar = Chr(27) Then
            TextBox1.Text = ""
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Copies the highlighted account into TextBox1; ListBox2_KeyPress also calls this for the
    ''' Enter key.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            TextBox1.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4531")
        End Try
    End Sub
    ''' <summary>
    ''' With a single entry the choice is accepted at once, so moving into the list is enough to
    ''' complete the account.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox1.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then ' If Enter key is pressed.
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Shows every account not marked cchek = 2, for browsing without typing a filter.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        Try
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable " & _
                                            "where cchek <> 2 order by aname asc"
            data_adapter2 = New Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i2 = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i2)
                ListBox2.Items.Add(data_row2("acom"))
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Select()
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4532")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report, then restores the default dates, because the month-range mode advances
    ''' DateTimePicker1 one month at a time and leaves it on the last month processed.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Process1_Exited(sender, e)


        DateTimePicker2.Value = Now
        Dim left_date As String = ffdate.Substring(0, 8)
        DateTimePicker1.Value = left_date & "01"
        DateTimePicker1.Value = DateTimePicker1.Value

    End Sub
    ''' <summary>
    ''' Appends one grid row for the month fdate..edate of account table acount2. With CheckBox1
    ''' ticked, the opening balance rep_ss is debt minus credit of all entries before fdate. With it
    ''' clear, the first month opens at 0 and later months sum the entries from date_first up to
    ''' fdate. The month's debit and credit then go into the running totals and give the net
    ''' movement, closing balance and two percentage columns.
    ''' </summary>
    Sub fra(acount2 As String, fdate As String, edate As String, manth As String)
        Try
            DataGridView2.Rows.Add()
            ' row_i must equal the index of the row just added, which holds only if the grid is
            ' cleared and row_i reset together.
            row_i = row_i + 1

            DataGridView2.Rows(row_i).Cells("Column5").Value = y
            DataGridView2.Rows(row_i).Cells("Column1").Value = manth
            '*******************************************
            Dim rep_ss As Decimal
            ' The account name is used as a table name, so it is bracket-quoted instead of passed
            ' as a parameter; dates are compared as text in yyyy/MM/dd form.
            Dim account_table As String = QuoteTableName(acount2)
            If CheckBox1.Checked = True Then
                strSQL1 = "select * from " & account_table & " " & _
                                "where dedate < '" & fdate & "'"
            Else
                If doodd = 1 Then
                    rep_ss = 0
                    ' The first month with CheckBox1 clear needs no query, because the opening
                    ' balance is zero.
                    GoTo hh
                Else
                    strSQL1 = "select * from " & account_table & " " & _
                                "where dedate >= '" & date_first & "' and dedate < '" & fdate & "'"
                End If
            End If
            data_adapter1 = New Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            rep_ss = 0
            For i1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i1)
                ' Each entry adds debt and subtracts credit, so a positive total is a debit
                ' balance.
                rep_ss = rep_ss + Val(data_row1("debt")) - Val(data_row1("credit"))

            Next
hh:
2020:
            ' countn is the shared number format; formatting and converting back rounds the value
            ' to the precision that format shows.
            rep_ss = CDbl(Format(rep_ss, countn))
            '*******************************************
            If doodd = 1 Then
                ' When CheckBox1 is ticked, the first month's opening balance joins the running
                ' totals on its own side; for example, an opening of -40 adds 40 to rep_cre.
                If CheckBox1.Checked = True Then
                    If rep_ss > 0 Then
                        rep_deb = rep_deb + rep_ss
                    ElseIf rep_ss < 0 Then
                        rep_cre = rep_cre + Math.Abs(rep_ss)
                    ElseIf rep_ss = 0 Then
                    End If
                Else
                    ' When CheckBox1 is clear, this month's start is recorded as the baseline that
                    ' later months sum from.
                    rep_ss = 0
                    date_first = fdate
                End If
            End If
            '*******************************************
            DataGridView2.Rows(row_i).Cells("Column2").Value = rep_ss
            Dim rep_deb0 As Decimal
            Dim rep_cre0 As Decimal
            ' Inclusive range over the month; the upper bound is day 31 for every month.
            strSQL1 = "select * from " & account_table & " " & _
                                 "where dedate >= '" & fdate & "' and dedate <= '" & edate & "'"
            data_adapter1 = New Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            rep_deb0 = 0
            rep_cre0 = 0
            For i1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i1)
                rep_deb0 = rep_deb0 + Val(data_row1("debt"))
                rep_cre0 = rep_cre0 + Val(data_row1("credit"))
            Next
            rep_deb0 = CDbl(Format(rep_deb0, countn))
            rep_cre0 = CDbl(Format(rep_cre0, countn))
            '***********************************
            DataGridView2.Rows(row_i).Cells("Column3").Value = rep_deb0
            DataGridView2.Rows(row_i).Cells("Column4").Value = rep_cre0
            '************************************
            rep_deb = rep_deb + Format(rep_deb0, countn)
            rep_cre = rep_cre + Format(rep_cre0, countn)
            '***********************************
            Dim re1 As Decimal = rep_deb0 - rep_cre0
            re1 = CDbl(Format(re1, countn))
            DataGridView2.Rows(row_i).Cells("Column6").Value = re1
            '*************************************
            Dim tah As String
            Dim x1 As Decimal
            ' If either side is zero, the ratio is shown as 0 % without dividing; with neither
            ' RadioButton3 nor RadioButton4 checked, x1 stays 0.
            If rep_deb0 = 0 Or rep_cre0 = 0 Then
                tah = "0" & " " & "%"
            Else
                ' RadioButton3 shows credit as a percentage of debit and RadioButton4 the reverse;
                ' debit 200 and credit 50 give 25 % under RadioButton3.
                If RadioButton3.Checked = True Then
                    x1 = (rep_cre0 * 100) / rep_deb0
                ElseIf RadioButton4.Checked = True Then
                    x1 = (rep_deb0 * 100) / rep_cre0
                End If
                x1 = CDbl(Format(x1, countn))
                tah = CStr(x1) & " " & "%"
            End If
            DataGridView2.Rows(row_i).Cells("Column7").Value = tah
            ' Closing balance = opening + debit - credit, e.g. 100 + 300 - 100 = 300.
            Dim re2 As Decimal = rep_ss + rep_deb0 - rep_cre0
            re2 = CDbl(Format(re2, countn))
            DataGridView2.Rows(row_i).Cells("Column8").Value = re2
            '*************************************
            Dim tah1 As String
            Dim x2 As Decimal
            ' The same ratio, but with the absolute opening balance added to the base. Opening
            ' 100, debit 300 and credit 100 under RadioButton3 give 100*100/(100+300) = 25 %. When
            ' the zero branch is taken x2 stays 0, so the lines below still write 0 %.
            If rep_deb0 = 0 Or rep_cre0 = 0 Or re2 = 0 Then
                tah1 = "0" & " " & "%"
            ElseIf RadioButton3.Checked = True Then
                x2 = (rep_cre0 * 100) / (Math.Abs(rep_ss) + rep_deb0)
            ElseIf RadioButton4.Checked = True Then
                x2 = (rep_deb0 * 100) / (Math.Abs(rep_ss) + rep_cre0)
            End If
            x2 = CDbl(Format(x2, countn))
            tah1 = CStr(x2) & " " & "%"
            DataGridView2.Rows(row_i).Cells("Column9").Value = tah1

        Catch ex As Exception
            ' A failure leaves the row already added, holding whichever columns were filled before
            ' it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1355")
        End Try
    End Sub
    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket, so a]b becomes [a]]b] and
    ''' the name cannot end the identifier early.
    ''' </summary>
    Private Function QuoteTableName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Stripes and row numbers follow row position, so they are reapplied after the user sorts.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)
    End Sub
    ''' <summary>
    ''' Alternates Lavender on even rows and Ivory on odd rows; yu remembers the colour of the
    ''' previous row.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim RowIndex As Integer
            Dim yu As Integer
            For RowIndex = 0 To dgv.Rows.Count - 1
                If RowIndex = 0 Then
                    dgv.Rows(RowIndex).DefaultCellStyle.BackColor = Color.Lavender
                    yu = 1
                Else
                    If yu = 1 Then
                        dgv.Rows(RowIndex).DefaultCellStyle.BackColor = Color.Ivory
                        yu = 0
                    Else
                        dgv.Rows(RowIndex).DefaultCellStyle.BackColor = Color.Lavender
                        yu = 1
                    End If
                End If
            Next RowIndex
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into the row headers, skipping the new-row placeholder so the count
    ''' matches the data rows.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim count As Integer
            dgv.RowHeadersWidth = 75
            count = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = count.ToString
                    count = count + 1
                End If
            Next r
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Main report builder, also called directly by ToolStripButton1. It resets the grid, row_i and
    ''' the totals, resolves the table name and runs fra for each month of the chosen range. It then
    ''' fills the summary labels and restyles the grid.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            Me.Cursor = Cursors.WaitCursor
            DataGridView2.Rows.Clear()
            row_i = -1
            rep_deb = 0
            rep_cre = 0
            Dim table_acount As String
            Dim txttoarr3 As String
            ' With an empty account nothing is built; Finally still restores the cursor.
            If TextBox1.Text.Trim = "" Then
                ListBox2.Visible = False
                Exit Sub
            Else
                table_acount = TextBox1.Text.Trim
                ' The account text passes through Modify_table three times in a row, and the final
                ' result is the table name handed to fra.
                txttoarr3 = Modify_table(table_acount)
                table_acount = txttoarr3
                txttoarr3 = Modify_table(table_acount)
                table_acount = txttoarr3
                txttoarr3 = Modify_table(table_acount)
                table_acount = txttoarr3
            End If
            y = Format$(DateTimePicker2.Value, "yyyy")
            ' RadioButton1 runs months forward from DateTimePicker1, one per iteration, until the
            ' current year and month have been processed, with a cap of 120 months.
            If RadioButton1.Checked = True Then

                Dim rjb1 As String = Format$(Now, "yyyy")
                Dim rjb2 As String = Format$(Now, "MM")
                For i As Integer = 1 To 120
                    ' Only the first iteration keeps the picker's own month and sets doodd to 1;
                    ' later iterations advance it first.
                    If i > 1 Then
                        DateTimePicker1.Value = DateTimePicker1.Value.AddMonths(1)
                        doodd = 0
                    Else
                        doodd = 1
                    End If

                    ' y follows the picker, so rows past a year boundary get the correct year.
                    y = Format$(DateTimePicker1.Value, "yyyy")
                    mm = Format$(DateTimePicker1.Value, "MM")
                    ' Each month number selects its ordinal label and a day 01 to 31 range for
                    ' fra.
                    If mm = "01" Then
                        fra(table_acount, y & "/01/01", y & "/01/31", "الشهر الأول")
                    ElseIf mm = "02" Then
                        fra(table_acount, y & "/02/01", y & "/02/31", "الشهر الثاني")
                    ElseIf mm = "03" Then
                        fra(table_acount, y & "/03/01", y & "/03/31", "الشهر الثالث")
                    ElseIf mm = "04" Then
                        fra(table_acount, y & "/04/01", y & "/04/31", "الشهر الرابع")
                    ElseIf mm = "05" Then
                        fra(table_acount, y & "/05/01", y & "/05/31", "الشهر الخامس")
                    ElseIf mm = "06" Then
                        fra(table_acount, y & "/06/01", y & "/06/31", "الشهر السادس")
                    ElseIf mm = "07" Then
                        fra(table_acount, y & "/07/01", y & "/07/31", "الشهر السابع")
                    ElseIf mm = "08" Then
                        fra(table_acount, y & "/08/01", y & "/08/31", "الشهر الثامن")
                    ElseIf mm = "09" Then
                        fra(table_acount, y & "/09/01", y & "/09/31", "الشهر التاسع")
                    ElseIf mm = "10" Then
                        fra(table_acount, y & "/10/01", y & "/10/31", "الشهر العاشر")
                    ElseIf mm = "11" Then
                        fra(table_acount, y & "/11/01", y & "/11/31", "الشهر الحادي عشر")
                    ElseIf mm = "12" Then
                        fra(table_acount, y & "/12/01", y & "/12/31", "الشهر الثاني عشر")
                    End If

                    ' The check comes after fra, so the current month is included before the loop
                    ' stops.
                    If rjb1 = y And rjb2 = mm Then
                        Exit For
                    End If
                Next
            ElseIf RadioButton2.Checked = True Then
                doodd = 1
                fra(table_acount, y & "/01/01", y & "/01/31", "الشهر الأول")
                doodd = 0
                fra(table_acount, y & "/02/01", y & "/02/31", "الشهر الثاني")
                fra(table_acount, y & "/03/01", y & "/03/31", "الشهر الثالث")
                fra(table_acount, y & "/04/01", y & "/04/31", "الشهر الرابع")
                fra(table_acount, y & "/05/01", y & "/05/31", "الشهر الخامس")
                fra(table_acount, y & "/06/01", y & "/06/31", "الشهر السادس")
                fra(table_acount, y & "/07/01", y & "/07/31", "الشهر السابع")
                fra(table_acount, y & "/08/01", y & "/08/31", "الشهر الثامن")
                fra(table_acount, y & "/09/01", y & "/09/31", "الشهر التاسع")
                fra(table_acount, y & "/10/01", y & "/10/31", "الشهر العاشر")
                fra(table_acount, y & "/11/01", y & "/11/31", "الشهر الحادي عشر")
                fra(table_acount, y & "/12/01", y & "/12/31", "الشهر الثاني عشر")
            End If
            ' The net difference goes to the smaller side so both columns balance: debit 500 and
            ' credit 300 put 200 in Label27, which gives 500 in both Label3 and Label1.
            Label13.Text = rep_deb
            Label14.Text = rep_cre
            If rep_deb - rep_cre > 0 Then
                Label16.Text = 0
                Label27.Text = rep_deb - rep_cre
            ElseIf rep_deb - rep_cre < 0 Then
                Label16.Text = rep_cre - rep_deb
                Label27.Text = 0
            ElseIf rep_deb - rep_cre = 0 Then
                Label16.Text = 0
                Label27.Text = 0
            End If
            Label3.Text = Val(Label13.Text) + Val(Label16.Text)
            Label1.Text = Val(Label14.Text) + Val(Label27.Text)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4533")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Selecting the month-range mode restores the default start and end dates.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            DateTimePicker2.Value = Now
            Dim left_date As String = ffdate.Substring(0, 8)
            DateTimePicker1.Value = left_date & "01"
            DateTimePicker1.Value = DateTimePicker1.Value
        End If
    End Sub
    ''' <summary>
    ''' Counts leading rows whose first cell is non-empty, leaving cr12 at the last such index, or
    ''' -1 if there are none. The loop ends at the first empty cell, or when Rows(i) runs past the
    ''' end and throws, which the empty Catch absorbs.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For i As Integer = 0 To 1000000000
                If CStr(DataGridView2.Rows(i).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr12 = cr12 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Exports the grid for printing. It counts the rows and removes earlier caltevik rows through
    ''' delet_caltevik_n, keyed on hamza40 and tarkhname. It then inserts one caltevik record per
    ''' grid row, stages the image and opens the preview.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            lap_datagridveiw2()
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim compname As String
            ' compname carries a program title only when bas63 is empty or zero; otherwise it is
            ' blank.
            If bas63 = "" Then
                compname = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0.0 Then
                compname = "برنامج ليبرا للمحاسبة"
            Else
                compname = ""
            End If
            Dim name1 As String
            name1 = "تحليل حركة رصيد حساب"
            ' Looks up the hamzatt row saved under this report's title for the current user.
            query3 = "select * from hamzatt where hamza1 = '" & name1 & "' and hamza15 = @user_name"
            data_adapter3 = New Data.SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", user_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim R As Integer
            Dim ii As Integer
            For i As Integer = 0 To cr12
                ' R is the 1-based row number stored with each record.
                R = i + 1
                ' With exactly one hamzatt row, its hamza1 to hamza50 values are copied into every
                ' record, except position 40, which takes tarkhname in both branches; otherwise
                ' those positions are blank.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), compname, TextBox1.Text.Trim, Label13.Text, Label16.Text, Label3.Text, Label14.Text, Label27.Text, Label1.Text, DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, DataGridView2.Item(2, i).Value, DataGridView2.Item(3, i).Value, DataGridView2.Item(4, i).Value, DataGridView2.Item(5, i).Value, DataGridView2.Item(6, i).Value, DataGridView2.Item(7, i).Value, DataGridView2.Item(8, i).Value, R, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", compname, TextBox1.Text.Trim, Label13.Text, Label16.Text, Label3.Text, Label14.Text, Label27.Text, Label1.Text, DataGridView2.Item(0, i).Value, DataGridView2.Item(1, i).Value, DataGridView2.Item(2, i).Value, DataGridView2.Item(3, i).Value, DataGridView2.Item(4, i).Value, DataGridView2.Item(5, i).Value, DataGridView2.Item(6, i).Value, DataGridView2.Item(7, i).Value, DataGridView2.Item(8, i).Value, R, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' Stages the image under the report title, names the report definition in lode_rep and
            ' opens Form76 with a preview caption.
            r_print_photo(name1)
            lode_rep = "Report212.rdlc"
            Dim f As New Form76
            f.Text = "معاينة تحليل حركة رصيد حساب"
            f.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4537")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of hamzaphp with the image stored in hamzaph under r_photo, or with
    ''' the file wph.jpg under pp1 when there is not exactly one match; the image passes through
    ''' PictureBox1.
    ''' </summary>
    Sub r_print_photo(r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            Dim kk4 As Integer
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", r_photo)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim old_img As Image = PictureBox1.Image
            If kk4 = 0 Then
                ' The MemoryStream stays open, because an image made by Image.FromStream needs its
                ' stream for as long as the image lives.
                Dim arrImage As Byte() = data_set4.Tables(0).Rows(kk4)("photo")
                Dim mstream As New System.IO.MemoryStream(arrImage)
                PictureBox1.Image = System.Drawing.Image.FromStream(mstream)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after PictureBox1 holds the new one.
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim data As Byte()
            Dim mstream2 As New System.IO.MemoryStream()
            ' Re-encodes the image in its own format to get the bytes that are stored.
            PictureBox1.Image.Save(mstream2, PictureBox1.Image.RawFormat)
            data = mstream2.ToArray()
            mstream2.Close()
            Dim connection As New SqlConnection(CSUD)
            Dim command As New SqlCommand
            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd As New SqlCommand(sql, connection)
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = data
            Try
                connection.Open()
                cmd.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4536")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows where column t1 equals t2. Table and column names are concatenated into the
    ''' SQL; only the value is a parameter. The connection opens outside the Try, so a failure to
    ''' open reaches the caller.
    ''' </summary>
    Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSql1 = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmd1 As New SqlCommand(sSql1, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", t2)
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4534")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the named table with no filter; r_print_photo uses it to clear hamzaphp before
    ''' inserting the new image.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim sSql1 = "delete from " & table_name
        Dim oCmd1 As New SqlCommand(sSql1, oCmd.Connection)
        Try
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
