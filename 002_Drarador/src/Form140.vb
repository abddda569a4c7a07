' Builds a debit and credit balance listing for a date range. ToolStripButton1_Click first empties
' the bshow1 work table. It then writes one row per mklfa8 = 1 account from journal totals
' (htsab_mr) and rolls those rows up into mklfa8 = 0 accounts by code prefix. Finally it reads
' bshow1 back into DataGridView1, filtered by level and radio buttons, and fills the total labels.
' TextBox16 and ListBox2 form a type-ahead picker over mklfa accounts that narrows the build to
' one account or one code subtree. ToolStripButton2_Click copies the grid and labels into caltevik
' rows, stores a header picture and opens a preview, so it reflects whatever the last build
' produced.
Imports System.Data.SqlClient
Imports System.IO
Public Class Form140
    ''' <summary>
    ''' Supplies the colors for the professional renderer that Form140_Load assigns to ToolStrip1.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Private dname As String
    ''' <summary>
    ''' The mklfa8 flag of the single account matched by name in ToolStripButton1_Click. A value of
    ''' 0 builds that account's code subtree, and 1 builds just that account.
    ''' </summary>
    Dim nng As String
    ''' <summary>
    ''' Journal table name resolved per treetable row in htsab_mr and spliced into the query text,
    ''' because a table name cannot be passed as a SQL parameter.
    ''' </summary>
    Dim num As String
    ''' <summary>
    ''' Each numbered adapter, data set and row triple belongs to one query. The methods assign a
    ''' new DataSet before every Fill, so results never pile up across calls.
    ''' </summary>
    Dim data_adapter37 As SqlDataAdapter
    Dim data_set37 As New DataSet
    Dim data_row37 As DataRow
    Dim data_adapter10 As SqlDataAdapter
    Dim data_set10 As New DataSet
    Dim data_row10 As DataRow
    Dim data_adapter101 As SqlDataAdapter
    Dim data_set101 As New DataSet
    Dim data_row101 As DataRow
    Dim data_adapter23 As SqlDataAdapter
    Dim data_set23 As New DataSet
    Dim data_row23 As DataRow
    Dim data_adapter100 As SqlDataAdapter
    Dim data_set100 As New DataSet
    Dim data_row100 As DataRow
    Dim data_adapter89 As SqlDataAdapter
    Dim data_set89 As New DataSet
    Dim data_row89 As DataRow
    Dim data_adapter36 As SqlDataAdapter
    Dim data_set36 As New DataSet
    Dim data_row36 As DataRow
    Dim data_adapter35 As SqlDataAdapter
    Dim data_set35 As New DataSet
    Dim data_row35 As DataRow
    Dim data_adapter34 As SqlDataAdapter
    Dim data_set34 As New DataSet
    Dim data_row34 As DataRow
    Dim data_adapter33 As SqlDataAdapter
    Dim data_set33 As New DataSet
    Dim data_row33 As DataRow
    Dim data_adapter32 As SqlDataAdapter
    Dim data_set32 As New DataSet
    Dim data_row32 As DataRow
    Dim data_adapter31 As SqlDataAdapter
    Dim data_set31 As New DataSet
    Dim data_row31 As DataRow
    Dim data_adapter30 As SqlDataAdapter
    Dim data_set30 As New DataSet
    Dim data_row30 As DataRow
    Dim data_adapter22 As SqlDataAdapter
    Dim data_set22 As New DataSet
    Dim data_row22 As DataRow
    Dim data_adapter21 As SqlDataAdapter
    Dim data_set21 As New DataSet
    Dim data_row21 As DataRow
    Dim data_adapter20 As SqlDataAdapter
    Dim data_set20 As New DataSet
    Dim data_row20 As DataRow
    Dim data_adapter19 As SqlDataAdapter
    Dim data_set19 As New DataSet
    Dim data_row19 As DataRow
    Dim data_adapter18 As SqlDataAdapter
    Dim data_set18 As New DataSet
    Dim data_row18 As DataRow
    Dim data_adapter17 As SqlDataAdapter
    Dim data_set17 As New DataSet
    Dim data_row17 As DataRow
    Dim data_adapter16 As SqlDataAdapter
    Dim data_set16 As New DataSet
    Dim data_row16 As DataRow
    Dim data_adapter15 As SqlDataAdapter
    Dim data_set15 As New DataSet
    Dim data_row15 As DataRow
    Dim data_adapter14 As SqlDataAdapter
    Dim data_set14 As New DataSet
    Dim data_row14 As DataRow
    Dim data_adapter13 As SqlDataAdapter
    Dim data_set13 As New DataSet
    Dim data_row13 As DataRow
    Dim data_adapter12 As SqlDataAdapter
    Dim data_set12 As New DataSet
    Dim data_row12 As DataRow
    Dim data_adapter11 As SqlDataAdapter
    Dim data_set11 As New DataSet
    Dim data_row11 As DataRow
    Dim data_adapter9 As SqlDataAdapter
    Dim data_set9 As New DataSet
    Dim data_row9 As DataRow
    Dim data_adapter8 As SqlDataAdapter
    Dim data_set8 As New DataSet
    Dim data_row8 As DataRow
    Dim data_adapter7 As SqlDataAdapter
    Dim data_set7 As New DataSet
    Dim data_row7 As DataRow
    Dim data_adapter6 As SqlDataAdapter
    Dim data_set6 As New DataSet
    Dim data_row6 As DataRow
    Dim data_adapter4 As SqlDataAdapter
    Dim data_set4 As New DataSet
    Dim data_row4 As DataRow
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set3 As New DataSet
    Dim data_row3 As DataRow
    Dim data_adapter As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_row As DataRow
    ''' <summary>
    ''' Each kk field holds the row count minus one of its data set. A For 0 To kk loop therefore
    ''' runs zero times when a query returns nothing, and kk = 0 means exactly one row.
    ''' </summary>
    Dim kk37 As Integer
    Dim kk23 As Integer
    Dim kk101 As Integer
    Dim kk100 As Integer
    Dim kk89 As Integer
    Dim kk36 As Integer
    Dim kk35 As Integer
    Dim kk34 As Integer
    Dim kk33 As Integer
    Dim kk32 As Integer
    Dim kk30 As Integer
    Dim kk22 As Integer
    Dim kk21 As Integer
    Dim kk20 As Integer
    Dim kk19 As Integer
    Dim kk18 As Integer
    Dim kk17 As Integer
    Dim kk16 As Integer
    Dim kk15 As Integer
    Dim kk14 As Integer
    Dim kk13 As Integer
    Dim kk12 As Integer
    Dim kk11 As Integer
    Dim kk10 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk6 As Integer
    ''' <summary>
    ''' Query text for the matching numbered adapter; strSQL6 holds the final grid query chosen from
    ''' msst and the radio buttons.
    ''' </summary>
    Dim strSQL37 As String
    Dim strSQL23 As String
    Dim strSQL20 As String
    Dim strSQL100 As String
    Dim strSQL89 As String
    Dim strSQL36 As String
    Dim strSQL32 As String
    Dim strSQL30 As String
    Dim strSQL19 As String
    Dim strSQL18 As String
    Dim strSQL17 As String
    Dim strsql16 As String
    Dim strsql15 As String
    Dim strsql14 As String
    Dim strsql11 As String
    Dim strSQL10 As String
    Dim strSQL As String
    Dim strSQL2 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL6 As String
    ''' <summary>
    ''' Level filter for the grid query. Values 1 to 5 add a bshow9 condition, while 6, the starting
    ''' value, adds none; Label1 to Label6 set it.
    ''' </summary>
    Dim msst As Integer = 6
    ''' <summary>
    ''' Index of the last filled grid row, set by lap_datagridveiw1 before printing; -1 means the
    ''' grid is empty.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Re-entrance flag for ToolStripButton1_Click, raised at its start and cleared in its Finally
    ''' block.
    ''' </summary>
    Dim building As Boolean
    ''' <summary>
    ''' Applies the toolbar renderer, shows comp_name and seeds the first date picker from ffdate.
    ''' close_lan "1" or "3" shows Column2 and hides Column6, and "2" does the reverse; any other
    ''' value leaves the designer settings.
    ''' </summary>
    Private Sub Form140_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DateTimePicker1.Value = ffdate
        DataGridView1.Rows.Clear()
        If close_lan = "1" Or close_lan = "3" Then
            Column2.Visible = True
            Column6.Visible = False

        ElseIf close_lan = "2" Then
            Column2.Visible = False
            Column6.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Live search while typing. An exact mklfa12 match returns at once with the list already
    ''' emptied, so suggestions only appear while the text is partial. Otherwise every account whose
    ''' mklfa12 contains the text is listed in mklfa4 order, showing mklfa2 or mklfa10 according to
    ''' close_lan.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        Try
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            strSQL2 = "select * from mklfa where mklfa12 = @name order by mklfa4 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", dname)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then Exit Sub
            ' The wildcards are added in SQL around the parameter, so a % or _ typed by the user
            ' still acts as a LIKE wildcard inside the value.
            strSQL2 = "select * from mklfa where mklfa12 like '%' + @name + '%' order by mklfa4 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", dname)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ' No partial match hides the list rather than showing an empty box.
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    If close_lan = "1" Or close_lan = "3" Then
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    ElseIf close_lan = "2" Then
                        ListBox2.Items.Add(data_row2("mklfa10"))
                    End If

                Next

                ListBox2.Visible = True

                ' BringToFront keeps the floating list above any controls it overlaps.
                ListBox2.BringToFront()


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2904")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the typed text when focus leaves the box. Empty text only hides the list, and no
    ''' contains-match clears the text. Exactly one match replaces the text with that account's
    ''' display name. Several matches open the list with focus on its first item, so the user
    ''' chooses.
    ''' </summary>
    Private Sub TextBox16_Leave(sender As Object, e As EventArgs) Handles TextBox16.Leave
        Try
            If TextBox16.Text = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            strSQL2 = "select * from mklfa where mklfa12 like '%' + @name + '%' order by mklfa4 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", dname)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
                ' Clearing the text makes a later build run over all accounts instead of an
                ' unmatched name.
                TextBox16.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                If close_lan = "1" Or close_lan = "3" Then
                    ' Setting Text raises TextBox16_TextChanged again, which re-queries with the
                    ' new text.
                    TextBox16.Text = data_row2("mklfa2")
                ElseIf close_lan = "2" Then
                    TextBox16.Text = data_row2("mklfa10")
                End If

                ListBox2.Visible = False
            ElseIf kk2 > 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    If close_lan = "1" Or close_lan = "3" Then
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    ElseIf close_lan = "2" Then
                        ListBox2.Items.Add(data_row2("mklfa10"))
                    End If
                Next

                ListBox2.Visible = True
                ListBox2.BringToFront()
                ' Focus moves into the list, so the following keys reach ListBox2_KeyPress.
                ListBox2.Select()
                ListBox2.Focus()

                ' Preselecting item 0 lets Enter in ListBox2_KeyPress accept the first suggestion
                ' directly.
                ListBox2.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2905")
        End Try
    End Sub

    ''' <summary>
    ''' Esc (27) abandons the search and empties the box. Enter (13) moves focus into the suggestion
    ''' list, where ListBox2_Enter preselects the first item.
    ''' </summary>
    Private Sub TextBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox16.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox16.Text = ""
            TextBox16.Select()
            TextBox16.Focus()
            Exit Sub
        End If
        If e.KeyChar = Chr(13) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists every account regardless of the typed text, in mklfa4 order, as a browse-all
    ''' alternative to typing.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListBox2.Items.Clear()
            dname = TextBox16.Text.Trim
            strSQL1 = "select * from mklfa order by mklfa4 asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    If close_lan = "1" Or close_lan = "3" Then
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    ElseIf close_lan = "2" Then
                        ListBox2.Items.Add(data_row2("mklfa10"))
                    End If

                Next

                ListBox2.Visible = True

                ListBox2.BringToFront()


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2906")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen display name into TextBox16, which raises TextBox16_TextChanged before the
    ''' list is hidden.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick

        TextBox16.Text = ListBox2.SelectedItem



        ListBox2.Visible = False

    End Sub


    ''' <summary>
    ''' Selecting index 0 on entry means SelectedItem is set when Enter is pressed. The count check
    ''' is there because SetSelected throws for an index that does not exist.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Esc hides the list and clears the search, and Enter reuses the double-click handler to
    ''' accept the selected item. A key press carries one character, so at most one branch acts.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox16.Text = ""
            TextBox16.Select()
            TextBox16.Focus()

        End If

        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If

    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into the row headers, skipping the new-row placeholder so that the
    ''' numbering counts data rows only.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As System.Windows.Forms.DataGridView)
        Try
            '--Numbers the DataGridView rows in ascending order
            dgv.RowHeadersWidth = 62
            Dim RowNumber As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow Then Continue For
                row.HeaderCell.Value = RowNumber.ToString
                RowNumber = RowNumber + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates Lavender and Ivory backgrounds starting with Lavender on row 0. colorFlag
    ''' remembers the previous row's color, so even indexes end Lavender and odd ones Ivory. It
    ''' colors only the rows present when called, so it must run after the grid is filled.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As System.Windows.Forms.DataGridView)
        '--It Colors the Rows in a DataGridView Alternately
        Try
            Dim colorFlag As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                ElseIf colorFlag = 1 Then

                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    colorFlag = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the listing from scratch. With no account typed, it totals every mklfa8 = 1 account
    ''' from the journals, then rolls up every mklfa8 = 0 account from the bshow1 rows just written.
    ''' With a typed account, it does the same for that account's code subtree, or computes that
    ''' single account. Either way it then reads bshow1 back through the level and radio filters
    ''' into the grid and fills the total labels.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim from1 As String
        Dim from2 As String
        Dim ac1 As String
        Dim f1 As Decimal
        Dim f2 As Decimal
        Dim f3 As Decimal
        Dim n10 As String
        Dim n1 As String
        Dim debt As Decimal
        Dim credit As Decimal
        Dim s1 As Decimal
        Dim s2 As Decimal
        Dim s3 As Decimal
        Dim s4 As Decimal
        Dim s5 As Decimal
        Dim s6 As Decimal
        If building Then Exit Sub
        Try
            ' The flag is raised inside the Try, so the Finally block always lowers it, even when
            ' a step throws.
            building = True
            Cursor = Cursors.WaitCursor
            DataGridView1.Rows.Clear()
            ' bshow1 is a work table refilled on every run. Emptying it first keeps rows from an
            ' earlier range or account out of both the rollup sums and the grid.
            delet_tt100("bshow1")
            ' Both dates become yyyy/MM/dd text. The first picker gives the lower bound and the
            ' second the upper bound on dedate in htsab_mr.
            from1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            from2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' The level links are enabled for the full build and for the subtree build, but
            ' disabled when the chosen name is a single mklfa8 = 1 account, whose build writes one
            ' bshow1 row.
            If TextBox16.Text.Trim = "" Then
                Label1.Enabled = True
                Label2.Enabled = True
                Label3.Enabled = True
                Label4.Enabled = True
                Label5.Enabled = True
                Label6.Enabled = True
                ' First pass: every mklfa8 = 1 account gets its own bshow1 row from journal
                ' totals. These rows must exist before the second pass, which sums them.
                strSQL4 = "select * from mklfa where mklfa8 = 1 order by mklfa4 asc"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For q = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(q)
                    ac1 = data_row4("mklfa2")
                    ' Arguments go by position: the mklfa2 name, both dates, mklfa1, then mklfa5,
                    ' which is subtracted from the debit total for the third figure, then mklfa3,
                    ' the mklfa4 code and mklfa10.
                    htsab_mr(ac1, from1, from2, data_row4("mklfa1"), data_row4("mklfa5"), data_row4("mklfa3"), data_row4("mklfa4"), data_row4("mklfa10"))

                    ' Sppr receives the position and the upper bound, and ppr is read right after
                    ' for ProgressBar1, which tracks the outer loop while htsab_mr drives
                    ' ProgressBar2.
                    Sppr(q, kk4)
                    ProgressBar1.Value = ppr
                    ' DoEvents keeps the progress bar and window painting. Clicks are handled
                    ' during it too; a level link that calls this method again returns at once.
                    Application.DoEvents()
                Next

                ' Second pass: each mklfa8 = 0 account is totalled from the bshow1 rows whose
                ' bshow10 starts with its mklfa4 code. In ascending mklfa4 order, code 1 is summed
                ' before any longer code under it, such as 11, has been written, so first-pass
                ' rows are counted once.
                strsql15 = "select * from mklfa where mklfa8 = 0 order by mklfa4 asc"
                data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                For w = 0 To kk15
                    data_row15 = data_set15.Tables(0).Rows(w)
                    n10 = data_row15("mklfa4")
                    ' bshow10 is matched as a prefix, so code 11 also picks up 110 and 1101. The
                    ' account hierarchy must therefore be expressed through code prefixes for
                    ' these sums to be right.
                    strsql16 = "select * from bshow1 where bshow10 like @code + '%'  "
                    data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                    data_adapter16.SelectCommand.Parameters.AddWithValue("@code", n10)
                    data_set16 = New DataSet
                    data_adapter16.Fill(data_set16)
                    kk16 = data_set16.Tables(0).Rows.Count - 1

                    debt = 0 : credit = 0
                    For j = 0 To kk16
                        data_row16 = data_set16.Tables(0).Rows(j)
                        debt = debt + Val(data_row16("bshow3"))
                        credit = credit + Val(data_row16("bshow4"))
                    Next

                    ' The net goes to exactly one side. Debit 600 and credit 500 give f1 = 100 and
                    ' f2 = 0; debit 200 and credit 500 give f1 = 0 and f2 = 300.
                    If debt >= credit Then
                        f1 = debt - credit
                        f2 = 0
                    Else
                        f1 = 0
                        f2 = credit - debt
                    End If

                    ' f3 is the debit total minus mklfa5, floored at zero. Debit 600 with mklfa5
                    ' 450 gives 150, and with mklfa5 800 gives 0.
                    f3 = Val(debt) - Val(data_row15("mklfa5"))
                    If f3 <= 0 Then f3 = 0
                    ' One of f1 and f2 is always zero, so f1 - f2 <> 0 means a nonzero balance. A
                    ' zero-balance account is written only when CheckBox1 is checked.
                    If f1 - f2 <> 0 Or (f1 = 0 And CheckBox1.Checked) Then
                        ' The two trailing empty strings leave the last positions blank. Rows from
                        ' htsab_mr carry mklfa10 in the first of those positions, and these rows
                        ' do not.
                        insert_record11("bshow1", data_row15("mklfa1"), data_row15("mklfa2"), debt, credit, f1, f2, data_row15("mklfa5"), f3, data_row15("mklfa3"), data_row15("mklfa4"), "", "")
                    End If

                    Sppr(w, kk15)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next
            ElseIf TextBox16.Text.Trim <> "" Then
                ' The typed name is matched exactly against either display column. Only a single
                ' match (kk14 = 0) builds anything; zero or several matches leave bshow1 empty, so
                ' the grid comes out empty.
                strsql14 = "select * from mklfa where mklfa2 = @name or mklfa10 = @name order by mklfa4 asc"
                data_adapter14 = New SqlDataAdapter(strsql14, CSUD)
                data_adapter14.SelectCommand.Parameters.AddWithValue("@name", TextBox16.Text.Trim)
                data_set14 = New DataSet
                data_adapter14.Fill(data_set14)
                kk14 = data_set14.Tables(0).Rows.Count - 1

                If kk14 = 0 Then
                    data_row14 = data_set14.Tables(0).Rows(kk14)
                    nng = data_row14("mklfa8")
                    n1 = data_row14("mklfa4")
                    ' For nng = 0, only accounts whose mklfa4 starts with the chosen code are
                    ' rebuilt. It uses the same two passes as the full build, without the
                    ' ProgressBar1 updates.
                    If nng = 0 Then
                        Label1.Enabled = True
                        Label2.Enabled = True
                        Label3.Enabled = True
                        Label4.Enabled = True
                        Label5.Enabled = True
                        Label6.Enabled = True
                        strSQL4 = "select * from mklfa where mklfa8 = 1 and mklfa4 like @code + '%'  order by mklfa4 asc"
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@code", n1)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        For q = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(q)
                            ac1 = data_row4("mklfa2")
                            htsab_mr(ac1, from1, from2, data_row4("mklfa1"), data_row4("mklfa5"), data_row4("mklfa3"), data_row4("mklfa4"), data_row4("mklfa10"))


                        Next

                        strsql15 = "select * from mklfa where mklfa8 = 0 and mklfa4 like @code + '%'  order by mklfa4 asc"
                        data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
                        data_adapter15.SelectCommand.Parameters.AddWithValue("@code", n1)
                        data_set15 = New DataSet
                        data_adapter15.Fill(data_set15)
                        kk15 = data_set15.Tables(0).Rows.Count - 1
                        For w = 0 To kk15
                            data_row15 = data_set15.Tables(0).Rows(w)
                            n10 = data_row15("mklfa4")
                            strsql16 = "select * from bshow1 where bshow10 like @code + '%' "
                            data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                            data_adapter16.SelectCommand.Parameters.AddWithValue("@code", n10)
                            data_set16 = New DataSet
                            data_adapter16.Fill(data_set16)
                            kk16 = data_set16.Tables(0).Rows.Count - 1

                            debt = 0 : credit = 0
                            For j = 0 To kk16
                                data_row16 = data_set16.Tables(0).Rows(j)
                                debt = debt + Val(data_row16("bshow3"))
                                credit = credit + Val(data_row16("bshow4"))
                            Next

                            If debt >= credit Then
                                f1 = debt - credit
                                f2 = 0
                            Else
                                f1 = 0
                                f2 = credit - debt
                            End If

                            f3 = Val(debt) - Val(data_row15("mklfa5"))
                            If f3 <= 0 Then f3 = 0
                            If f1 - f2 <> 0 Or (f1 = 0 And CheckBox1.Checked) Then
                                insert_record11("bshow1", data_row15("mklfa1"), data_row15("mklfa2"), debt, credit, f1, f2, data_row15("mklfa5"), f3, data_row15("mklfa3"), data_row15("mklfa4"), "", "")
                            End If

                        Next

                    ElseIf nng = 1 Then
                        ' For nng = 1, the chosen account is computed alone by one htsab_mr call,
                        ' and the level links are switched off.
                        Label1.Enabled = False
                        Label2.Enabled = False
                        Label3.Enabled = False
                        Label4.Enabled = False
                        Label5.Enabled = False
                        Label6.Enabled = False
                        htsab_mr(data_row14("mklfa2"), from1, from2, data_row14("mklfa1"), data_row14("mklfa5"), data_row14("mklfa3"), data_row14("mklfa4"), data_row14("mklfa10"))


                    End If
                End If

            End If
            ' For msst 1 the rows need bshow9 = '1'. For 2 to 5, RadioButton4 keeps rows with
            ' bshow9 up to that level, and RadioButton2 and RadioButton3 keep only that exact
            ' level. msst 6 drops the level condition. RadioButton2 also requires bshow6 = '0',
            ' RadioButton3 requires bshow5 = '0', and the results are ordered by bshow10.
            If msst = 1 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '1' and bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '1' and bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '1' order by bshow10"

                End If
            ElseIf msst = 2 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '2' and bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '2' and bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    ' The <= test compares text character by character, which puts single-digit
                    ' levels in the same order as numbers.
                    strSQL6 = "select * from bshow1 where bshow9 <= '2' order by bshow10"

                End If
            ElseIf msst = 3 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '3' and bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '3' and bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 <= '3' order by bshow10"

                End If
            ElseIf msst = 4 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '4' and bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '4' and bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 <= '4' order by bshow10"

                End If
            ElseIf msst = 5 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '5' and bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 = '5' and bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow9 <= '5' order by bshow10"

                End If
            ElseIf msst = 6 Then
                If RadioButton2.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow6 = '0' order by bshow10"

                ElseIf RadioButton3.Checked = True Then
                    strSQL6 = "select * from bshow1 where bshow5 = '0' order by bshow10"

                ElseIf RadioButton4.Checked = True Then
                    strSQL6 = "select * from bshow1 order by bshow10"

                End If
            End If
            ' Row i of the data set fills grid row i. That row exists because the grid was cleared
            ' at the start and one row is added per record.
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i)
                DataGridView1.Rows.Add()


                DataGridView1.Item(0, i).Value = data_row6("bshow1")
                DataGridView1.Item(1, i).Value = data_row6("bshow2")
                DataGridView1.Item(2, i).Value = data_row6("bshow11")
                DataGridView1.Item(3, i).Value = data_row6("bshow3")
                DataGridView1.Item(4, i).Value = data_row6("bshow4")
                DataGridView1.Item(5, i).Value = data_row6("bshow5")
                DataGridView1.Item(6, i).Value = data_row6("bshow6")
                DataGridView1.Item(7, i).Value = data_row6("bshow7")
                DataGridView1.Item(8, i).Value = data_row6("bshow8")
                ' s4 and s5 sum bshow3 and bshow4, and s6 and s1 sum bshow5 and bshow6. They are
                ' locals, so each run starts them at zero.
                s4 += data_row6("bshow3")
                s5 += data_row6("bshow4")
                s6 += data_row6("bshow5")
                s1 += data_row6("bshow6")

            Next

            ' Each total is formatted with the countn pattern and converted back with CDbl, so the
            ' label shows the value as countn formats it.
            Label29.Text = CDbl(Format(s4, countn))
            Label30.Text = CDbl(Format(s5, countn))
            Label16.Text = CDbl(Format(s6, countn))
            Label15.Text = CDbl(Format(s1, countn))

            ' A pair's difference goes to the label of the smaller side. s4 = 1000 and s5 = 700
            ' put 300 in Label27 and 0 in Label28.
            f1 = s4 - s5
            If f1 > 0 Then
                Label27.Text = Math.Abs(CDbl(Format(f1, countn)))
                Label28.Text = 0
            ElseIf f1 < 0 Then
                Label28.Text = Math.Abs(CDbl(Format(f1, countn)))
                Label27.Text = 0
            ElseIf f1 = 0 Then
                Label28.Text = 0
                Label27.Text = 0
            End If
            ' Label22 and Label18 take the difference of s6 and s1 the same way.
            f2 = s6 - s1
            If f2 > 0 Then
                Label22.Text = Math.Abs(CDbl(Format(f2, countn)))
                Label18.Text = 0
            ElseIf f2 < 0 Then
                Label18.Text = Math.Abs(CDbl(Format(f2, countn)))
                Label22.Text = 0
            ElseIf f2 = 0 Then
                Label18.Text = 0
                Label22.Text = 0
            End If
            ' Each grand total adds a column total to the opposite difference, so both sides show
            ' the larger amount. With s4 = 1000 and s5 = 700, Label12 = 1000 + 0 and Label11 = 700
            ' + 300, both 1000. Label19 and Label17 do the same for s6 and s1.
            Label12.Text = Math.Abs(Val(Label29.Text) + Val(Label28.Text))
            Label11.Text = Val(Label30.Text) + Val(Label27.Text)
            Label19.Text = Val(Label16.Text) + Val(Label18.Text)
            Label17.Text = Val(Label15.Text) + Val(Label22.Text)
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            ' Coloring and numbering each walk the rows present at the time, so they run after
            ' every row has been added.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3163")
        Finally
            ' Lowering the flag and restoring the cursor here keeps the form usable after an error
            ' has been reported by the Catch.
            building = False
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Empties the named table with no filter. The name is concatenated into the SQL because
    ''' identifiers cannot be parameters. Errors are shown and then swallowed, so the caller carries
    ''' on.
    ''' </summary>
    Sub delet_tt100(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strDel As String = "delete from " & table_name
        Dim myCommandDel As New SqlCommand(strDel, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            myCommandDel.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3167")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Totals one account's journal lines over the date range and writes its bshow1 row. It walks
    ''' every treetable row with cchek 0 or 1 in fraction order, turns acom into a table name, and
    ''' sums debt and credit where the account sits in acunt1 or acunt9. t4 to t8 pass into the row
    ''' unchanged, and t5 also feeds f3.
    ''' </summary>
    Sub htsab_mr(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        Dim debt1 As Decimal
        Dim credit1 As Decimal
        Dim DebitDiff As Decimal
        Dim CreditDiff As Decimal
        Dim f1 As Decimal
        Dim f2 As Decimal
        Dim f3 As Decimal

        Try
            strSQL3 = "select * from treetable where cchek = 0 or cchek = 1 order by fraction"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            debt1 = 0 : credit1 = 0
            For j = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(j)
                num = data_row3("acom")
                num = Modify_table(num)
                num = Modify_table(num)
                num = Modify_table(num)
                ' AND binds tighter than OR in SQL, so this reads as the acunt1 match within the
                ' dates or the acunt9 match within the dates. Both halves carry the date bounds,
                ' so neither admits rows outside the range.
                strSQL17 = "select * from " & num & " where acunt1 = @acc and dedate >= @from and dedate <= @to or acunt9 = @acc and dedate >= @from and dedate <= @to"
                data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@acc", t1)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@from", t2)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@to", t3)
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1

                For e = 0 To kk17
                    data_row17 = data_set17.Tables(0).Rows(e)

                    ' Val reads the leading number of each value's text, so non-numeric text adds
                    ' 0 instead of throwing.
                    debt1 = debt1 + Val(data_row17("debt"))
                    credit1 = credit1 + Val(data_row17("credit"))

                Next
                ' ProgressBar2 follows the journal tables for the current account; both bars are
                ' reset to 0 when the build finishes.
                Sppr(j, kk3)
                ProgressBar2.Value = ppr
                Application.DoEvents()

            Next

            ' The one-sided net, the floored f3 and the zero-balance rule match those for parent
            ' accounts, so both kinds of rows are written alike.
            If debt1 >= credit1 Then
                DebitDiff = debt1 - credit1
                CreditDiff = 0
            Else
                DebitDiff = 0
                CreditDiff = credit1 - debt1
            End If

            f3 = Val(debt1) - Val(t5)
            If f3 <= 0 Then f3 = 0
            If DebitDiff - CreditDiff <> 0 Or (DebitDiff = 0 And CheckBox1.Checked) Then
                insert_record11("bshow1", t4, t1, debt1, credit1, DebitDiff, CreditDiff, t5, f3, t6, t7, t8, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3164")
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row of twelve values by position, with no column list, so the target table's
    ''' columns must line up with t1 to t12. Every value except t1 is sent as text, with Nothing
    ''' turned into an empty string. Decimal amounts from callers arrive already converted to
    ''' strings. t1 is declared Integer, so the caller's value must convert to a whole number.
    ''' </summary>
    Sub insert_record11(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strins As String = "insert into " & table_name & _
        " values (@t1, @t2, @t3, @t4, @t5, @t6, @t7, @t8, @t9, @t10, @t11, @t12)"
        Dim myCommand As New SqlCommand(strins, oCmd.Connection)
        myCommand.Parameters.AddWithValue("@t1", CStr(t1))
        myCommand.Parameters.AddWithValue("@t2", If(t2, ""))
        myCommand.Parameters.AddWithValue("@t3", If(t3, ""))
        myCommand.Parameters.AddWithValue("@t4", If(t4, ""))
        myCommand.Parameters.AddWithValue("@t5", If(t5, ""))
        myCommand.Parameters.AddWithValue("@t6", If(t6, ""))
        myCommand.Parameters.AddWithValue("@t7", If(t7, ""))
        myCommand.Parameters.AddWithValue("@t8", If(t8, ""))
        myCommand.Parameters.AddWithValue("@t9", If(t9, ""))
        myCommand.Parameters.AddWithValue("@t10", If(t10, ""))
        myCommand.Parameters.AddWithValue("@t11", If(t11, ""))
        myCommand.Parameters.AddWithValue("@t12", If(t12, ""))
        Try
            oCmd.Connection.Open()
            myCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3166")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Column4 and Column5 are shown and hidden together. Column4's visibility later decides which
    ''' report layout ToolStripButton2_Click uses.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Column4.Visible = True
            Column5.Visible = True
        ElseIf CheckBox2.Checked = False Then
            Column4.Visible = False
            Column5.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each level link stores its level in msst and reruns the whole build. Changing the level
    ''' therefore recomputes bshow1 from the journals, not just the grid filter.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        msst = 1
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        msst = 2
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        msst = 3
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        msst = 4
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        msst = 5
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        msst = 6
        ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the rows whose named column equals t2. Table and column are concatenated, while the
    ''' value is a parameter. The connection opens before the Try, so a connection failure reaches
    ''' the caller rather than this message box.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strDel As String = "delete from " & table_name & " where " & t1 & " = @value"
        Dim myCommandDel As New SqlCommand(strDel, oCmd.Connection)
        myCommandDel.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            myCommandDel.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3169")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Empties the named table, opening the connection before the Try as delet_caltevik does.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strDel As String = "delete from " & table_name
        Dim myCommandDel As New SqlCommand(strDel, oCmd.Connection)
        Try
            myCommandDel.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sends the current grid to a report. It counts the filled rows and calls delet_caltevik_n on
    ''' caltevik with hamza40 and tarkhname. It then looks up this user's hamzatt row, writes one
    ''' caltevik row per grid row, refreshes the header picture, picks the report file and shows
    ''' Form76. Grid and labels are read as they stand, so the output matches the last build.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim from1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim from2 As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim asr7 As String
            lap_datagridveiw1()
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' asr7 is written into every row: the system name in the close_lan language when bas63
            ' is empty or "0", otherwise empty.
            If bas63 = "" Or bas63 = "0" Then
                If close_lan = "1" Or close_lan = "3" Then
                    asr7 = "نظام ليبرا للمحاسبة"
                ElseIf close_lan = "2" Then
                    asr7 = "Drarador accounting system"
                End If
            Else
                asr7 = ""
            End If
            ' The same fixed text keys the hamzatt lookup here and the picture lookup in
            ' r_print_photo.
            Dim ccname As String = "ميزان المراجعة لمراكز الكلفة"
            query3 = "select * from hamzatt where hamza1 = @name and hamza15 = @user"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@name", ccname)
            ' Appending "" turns a Nothing user_name into an empty string, so the parameter always
            ' has a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' One caltevik row is written per grid row, with the header, totals and dates repeated
            ' on each.
            For i As Integer = 0 To cr11
                Dim ss As Integer = i + 1
                ' Only a single matching hamzatt row has its hamza1 to hamza50 values copied, with
                ' tarkhname and bas676 in the hamza40 and hamza41 positions. Otherwise those
                ' fields are blank, and the grid values and totals are still written.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), _
                                                data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), _
                                                data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), _
                                                data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), _
                                                data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), _
                                                data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), _
                                                data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), _
                                                data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, _
                                                data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), _
                                                data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), asr7, TextBox16.Text.Trim, Label29.Text, Label30.Text, Label16.Text, Label15.Text, Label28.Text, _
                                                Label27.Text, Label18.Text, Label22.Text, Label12.Text, Label11.Text, Label19.Text, Label17.Text, from2, from1, DataGridView1.Rows(i).Cells("Column1").Value, _
                                                DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column3").Value, _
                                                DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, _
                                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            tarkhname, bas676, "", "", "", "", "", "", "", "", "", asr7, TextBox16.Text.Trim, _
                                            Label29.Text, Label30.Text, Label16.Text, Label15.Text, Label28.Text, Label27.Text, Label18.Text, Label22.Text, Label12.Text, Label11.Text, Label19.Text, Label17.Text, from2, from1, _
                                            DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column3").Value, _
                                            DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next
            ' Refreshes the hamzaphp picture before the preview opens.
            r_print_photo(ccname)
            ' close_lan picks the language pair of layouts. Column4's visibility, set by
            ' CheckBox2, picks the variant with the extra columns.
            If close_lan = "1" Or close_lan = "3" Then
                If Column4.Visible = True Then
                    lode_rep = "Report160.rdlc"
                Else
                    lode_rep = "Report159.rdlc"
                End If


            ElseIf close_lan = "2" Then
                If Column4.Visible = True Then
                    lode_rep = "Report185.rdlc"
                Else
                    lode_rep = "Report184.rdlc"
                End If

            End If
            ' lode_rep has already been assigned by the time the preview form is created and
            ' shown.
            Dim filename As New Form76
            If close_lan = "1" Or close_lan = "3" Then
                filename.Text = "معاينة ميزان مراجعة مركز كلفة"
            ElseIf close_lan = "2" Then
                filename.Text = "Preview Balance of cost centers Review"
            End If

            filename.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3168")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the picture for r_photo into PictureBox1 and stores it as the only row of hamzaphp.
    ''' hamzaphp is emptied first. The image comes from hamzaph when exactly one row has that txt,
    ''' otherwise from wph.jpg under pp1, and it is then re-encoded and inserted.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim dsph1 As New DataSet
            delet_hamzaphp("hamzaphp")
            strsql11 = "select * from hamzaph where txt = @txt "
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            dsph1 = New DataSet
            data_adapter11.Fill(dsph1)
            kk11 = dsph1.Tables(0).Rows.Count - 1

            Dim oldImage As Image = PictureBox1.Image
            If kk11 = 0 Then
                Dim bytes() As Byte = CType(dsph1.Tables(0).Rows(kk11)("photo"), Byte())
                ' The MemoryStream stays open because an Image made by Image.FromStream needs its
                ' stream for as long as the image is in use.
                Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream(bytes)
                PictureBox1.Image = Image.FromStream(stream)
            Else
                PictureBox1.Image = Image.FromFile(pp1 + "wph.jpg")
            End If
            ' The old image is disposed only after the new one is assigned, so PictureBox1 never
            ' holds a disposed image.
            If oldImage IsNot Nothing Then oldImage.Dispose()


            ' Saving with RawFormat keeps the encoding the image was loaded with.
            Dim oStream As New MemoryStream

            ' save the image to the above stream
            PictureBox1.Image.Save(oStream, PictureBox1.Image.RawFormat)


            ' retrieve them as array of bytes
            Dim arrData() As Byte = oStream.ToArray()

            ' we can close the stream now
            oStream.Close()

            ' Using closes the connection even when the insert throws.
            Using sqlconn As New SqlConnection(CSUD)


            '' Setup Insert Command
            Dim cmdInsert As New SqlCommand
            Dim sqlcmd As String
            sqlcmd = "INSERT INTO hamzaphp(Photo)" & "VALUES (@Photo)"


            ' The parameter is typed SqlDbType.Image, so the byte array goes to the server as
            ' binary data.
            Dim CMDPic As New SqlCommand(sqlcmd, sqlconn)

            ' add a parameter of type image and assign the array of bytes to it
            CMDPic.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrData


            ' Insert the picture to database table
            sqlconn.Open()

            CMDPic.ExecuteNonQuery()
            'close connection
            sqlconn.Close()
            End Using


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3170")
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last grid row whose first cell has a value. The loop stops at
    ''' the first empty cell. Indexing past the last row throws, and the empty Catch absorbs it,
    ''' leaving cr11 at the last counted row. At most 1001 rows are examined.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            Dim jj As String

            For j As Integer = 0 To 1000
                jj = DataGridView1.Rows(j).Cells(0).Value
                ' A Nothing string equals "" in Visual Basic, so a blank cell or the new-row
                ' placeholder ends the count.
                If jj = "" Then Exit For
                cr11 = cr11 + 1


            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
    End Sub

End Class
