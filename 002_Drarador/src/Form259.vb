' Searches the bond1 rows whose bon26 note is filled, within a date range and optionally narrowed
' by a branch (ComboBox3), a user (ComboBox7) and a center typed into TextBox1, and lists them in
' DataGridView1. Two paths fill the grid. ToolStripButton1_Click, also run when either combo
' changes, lists every noted row, one grid row per bond1 row. TextBox2_TextChanged matches the
' typed note exactly or as a substring and writes a grid row only when bnumber changes from the
' row before. Both set the shared strtdate and enddate fields before add_search_parameters binds
' them, then recolor and renumber the grid. TextBox1 and ListBox2 form a lookup against mklfa, a
' click on a grid row prepares the Form120 menu item, and ToolStripButton2 copies the grid into
' caltevik and opens Form76 for Report355.rdlc.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Public Class Form259
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer in Form259_Load; it is kept as a field so the
    ''' renderer can go on using it while the form is open.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered set of adapter, dataset, row and SQL string serves one purpose: 1 the
    ''' drarador026 names, 2 the mklfa lookups, 3 the hamzatt report header, 4 the user list and 5
    ''' the bond1 searches. Each handler creates a new adapter and dataset before filling, so
    ''' nothing from a previous run is reused.
    ''' </summary>
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_set5, data_set4, data_set3, data_set2, data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' kk1 to kk5 hold the last row index of their dataset, which is the row count minus one. A
    ''' value of -1 therefore means no rows, and the For loops over them run zero times. cr11 is the
    ''' last grid row index, counted by lap_datagridveiw1 and read by ToolStripButton2_Click.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1, cr11 As Integer
    ''' <summary>
    ''' Both search handlers write strtdate and enddate just before add_search_parameters reads
    ''' them. mhm1 and mhm2 carry the voucher number and type label from DataGridView1_MouseUp to
    ''' ToolStripMenuItem3_Click.
    ''' </summary>
    Dim strtdate, enddate, mhm1, mhm2 As String
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the two filter combos and sets the default date range. A failure in either query skips
    ''' everything after it in this Try, so later controls stay unfilled and the error is shown in a
    ''' message box.
    ''' </summary>
    Private Sub Form259_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ComboBox3.Items.Clear()
            ' The start and end defaults come from the globals ffdate and new_date. Button1 later
            ' resets the start to the same ffdate.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date
            strSQL1 = "select * from drarador026 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For x1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(x1)
                ' The "show all" item is added only inside the loop. If drarador026 has no rows, the
                ' combo has no such item.
                If x1 = 0 Then ComboBox3.Items.Add("عرض الكل")
                ' The close_lan setting picks the name column that fills the combo: taa01 for "1"
                ' or "3", taa02 for "2". Any other value adds no names, so only the show-all item
                ' appears, which is still added when x1 = 0.
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Items.Add(data_row1("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox3.Items.Add(data_row1("taa02"))
                End If
            Next
            ' Every search branch compares ComboBox3.Text with this same literal, so showing it
            ' switches the branch filter off.
            ComboBox3.Text = "عرض الكل"
            ComboBox7.Items.Clear()
            strSQL4 = "select * from user_gaid order by uname"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For x4 = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(x4)
                ' As with the branch combo, the show-all entry exists only if user_gaid returns at
                ' least one row.
                If x4 = 0 Then ComboBox7.Items.Add("عرض الكل")
                ComboBox7.Items.Add(data_row4("uname"))
            Next
            ComboBox7.Text = "عرض الكل"
            ' Focus starts in TextBox2, whose TextChanged handler runs the note search.
            TextBox2.Select()
            TextBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5665")
        End Try
    End Sub
    ''' <summary>
    ''' Changing the branch reruns the list search at once, using the dates and center text set at
    ''' that moment.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Call ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' A change of user reruns the same list search as a change of branch.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        Call ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Lists every bond1 row that carries a note, filtered by the current controls. Exactly one of
    ''' five branches runs, chosen by which filters are set: none, branch only, user only, center
    ''' only, or branch and user. Any other mix, such as a center together with a branch, enters no
    ''' branch, so the grid stays cleared. Unlike the note search, each bond1 row becomes its own
    ''' grid row.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            Cursor = Cursors.WaitCursor
            ' These fields must be set before add_search_parameters binds them as @from and @to.
            ' Both bounds are inclusive in every query.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' Clearing first makes grid indexes 0 to kk5 line up with the dataset rows filled
            ' below.
            DataGridView1.Rows.Clear()
            If ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                ' In SQL, bon26 <> '' excludes both empty and NULL notes. Rows come in date order
                ' like the other branches.
                strSQL5 = "select * from bond1 where bon26 <>'' and dedate >= @from And dedate <= @to order by dedate"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                ' All six parameters are bound, but this query names only @from and @to, so the
                ' other four are sent and not referenced.
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    ' Adds all kk5 + 1 rows in one call and then fills them by index. For example,
                    ' 3 dataset rows give kk5 = 2 and grid rows 0, 1 and 2.
                    DataGridView1.Rows.Add(kk5 + 1)
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        DataGridView1.Rows(x5).Cells("Column10").Value = data_row5("dedate")
                        ' The type column always holds this fixed label. DataGridView1_MouseUp
                        ' reads it back for the menu caption.
                        DataGridView1.Rows(x5).Cells("Column11").Value = "سند قيد"
                        DataGridView1.Rows(x5).Cells("Column12").Value = data_row5("bnumber")
                        DataGridView1.Rows(x5).Cells("Column13").Value = data_row5("bon20")
                        DataGridView1.Rows(x5).Cells("Column9").Value = data_row5("bon19")
                        DataGridView1.Rows(x5).Cells("Column19").Value = data_row5("bon21")
                        DataGridView1.Rows(x5).Cells("Column14").Value = data_row5("bon26")
                        DataGridView1.Rows(x5).Cells("Column15").Value = data_row5("bon1")
                        DataGridView1.Rows(x5).Cells("Column16").Value = data_row5("bon13")
                        DataGridView1.Rows(x5).Cells("Column17").Value = data_row5("bname")
                        DataGridView1.Rows(x5).Cells("Column18").Value = data_row5("bon15")
                    Next
                End If
            ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                ' @branch is ComboBox3's trimmed text, so bon13 is compared with the name as
                ' displayed in whichever language column loaded the combo.
                strSQL5 = "select * from bond1 where bon13 = @branch and bon26 <>'' and dedate >= @from And dedate <= @to order by dedate"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    DataGridView1.Rows.Add(kk5 + 1)
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        DataGridView1.Rows(x5).Cells("Column10").Value = data_row5("dedate")
                        DataGridView1.Rows(x5).Cells("Column11").Value = "سند قيد"
                        DataGridView1.Rows(x5).Cells("Column12").Value = data_row5("bnumber")
                        DataGridView1.Rows(x5).Cells("Column13").Value = data_row5("bon20")
                        DataGridView1.Rows(x5).Cells("Column9").Value = data_row5("bon19")
                        DataGridView1.Rows(x5).Cells("Column19").Value = data_row5("bon21")
                        DataGridView1.Rows(x5).Cells("Column14").Value = data_row5("bon26")
                        DataGridView1.Rows(x5).Cells("Column15").Value = data_row5("bon1")
                        DataGridView1.Rows(x5).Cells("Column16").Value = data_row5("bon13")
                        DataGridView1.Rows(x5).Cells("Column17").Value = data_row5("bname")
                        DataGridView1.Rows(x5).Cells("Column18").Value = data_row5("bon15")
                    Next
                End If
            ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                ' bname must equal the trimmed user name shown in ComboBox7.
                strSQL5 = "select * from bond1 where bname = @user and bon26 <>'' and dedate >= @from And dedate <= @to order by dedate"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    DataGridView1.Rows.Add(kk5 + 1)
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        DataGridView1.Rows(x5).Cells("Column10").Value = data_row5("dedate")
                        DataGridView1.Rows(x5).Cells("Column11").Value = "سند قيد"
                        DataGridView1.Rows(x5).Cells("Column12").Value = data_row5("bnumber")
                        DataGridView1.Rows(x5).Cells("Column13").Value = data_row5("bon20")
                        DataGridView1.Rows(x5).Cells("Column9").Value = data_row5("bon19")
                        DataGridView1.Rows(x5).Cells("Column19").Value = data_row5("bon21")
                        DataGridView1.Rows(x5).Cells("Column14").Value = data_row5("bon26")
                        DataGridView1.Rows(x5).Cells("Column15").Value = data_row5("bon1")
                        DataGridView1.Rows(x5).Cells("Column16").Value = data_row5("bon13")
                        DataGridView1.Rows(x5).Cells("Column17").Value = data_row5("bname")
                        DataGridView1.Rows(x5).Cells("Column18").Value = data_row5("bon15")
                    Next
                End If
            ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim <> "" Then
                ' bon1 must equal the whole trimmed TextBox1 text. A partial center name that was
                ' never completed through ListBox2 matches no rows.
                strSQL5 = "select * from bond1 where bon1 = @center and bon26 <>'' and dedate >= @from And dedate <= @to order by dedate"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    DataGridView1.Rows.Add(kk5 + 1)
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        DataGridView1.Rows(x5).Cells("Column10").Value = data_row5("dedate")
                        DataGridView1.Rows(x5).Cells("Column11").Value = "سند قيد"
                        DataGridView1.Rows(x5).Cells("Column12").Value = data_row5("bnumber")
                        DataGridView1.Rows(x5).Cells("Column13").Value = data_row5("bon20")
                        DataGridView1.Rows(x5).Cells("Column9").Value = data_row5("bon19")
                        DataGridView1.Rows(x5).Cells("Column19").Value = data_row5("bon21")
                        DataGridView1.Rows(x5).Cells("Column14").Value = data_row5("bon26")
                        DataGridView1.Rows(x5).Cells("Column15").Value = data_row5("bon1")
                        DataGridView1.Rows(x5).Cells("Column16").Value = data_row5("bon13")
                        DataGridView1.Rows(x5).Cells("Column17").Value = data_row5("bname")
                        DataGridView1.Rows(x5).Cells("Column18").Value = data_row5("bon15")
                    Next
                End If
            ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                ' Branch and user together. This is the last combination handled here; the note
                ' search also covers the mixes that include a center.
                strSQL5 = "select * from bond1 where  bon13 = @branch and bname = @user and bon26 <>'' and dedate >= @from And dedate <= @to order by dedate"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    DataGridView1.Rows.Add(kk5 + 1)
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        DataGridView1.Rows(x5).Cells("Column10").Value = data_row5("dedate")
                        DataGridView1.Rows(x5).Cells("Column11").Value = "سند قيد"
                        DataGridView1.Rows(x5).Cells("Column12").Value = data_row5("bnumber")
                        DataGridView1.Rows(x5).Cells("Column13").Value = data_row5("bon20")
                        DataGridView1.Rows(x5).Cells("Column9").Value = data_row5("bon19")
                        DataGridView1.Rows(x5).Cells("Column19").Value = data_row5("bon21")
                        DataGridView1.Rows(x5).Cells("Column14").Value = data_row5("bon26")
                        DataGridView1.Rows(x5).Cells("Column15").Value = data_row5("bon1")
                        DataGridView1.Rows(x5).Cells("Column16").Value = data_row5("bon13")
                        DataGridView1.Rows(x5).Cells("Column17").Value = data_row5("bname")
                        DataGridView1.Rows(x5).Cells("Column18").Value = data_row5("bon15")
                    Next
                End If
            End If
            ' Runs after whichever branch ran, or after none, so an empty grid still goes through
            ' coloring and numbering.
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5666")
        Finally
            ' The Finally restores the cursor even when a query throws before the line above.
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Suggests mklfa names (rows with mklfa8 = 1) as the center text changes. An exact-match query
    ''' runs first; if it returns exactly one row, the name is complete and the list is hidden.
    ''' Otherwise a substring query fills ListBox2. Focus and caret then go back to the end of
    ''' TextBox1, so typing continues without interruption.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim tt As String
            tt = TextBox1.Text.Trim
            ListBox2.Items.Clear()
            If tt = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            ' Only text of two or more characters is looked up. A single character leaves the list
            ' empty and its visibility unchanged.
            If tt.Length > 1 Then
                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 = @name order by mklfa2 asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' kk2 = 0 means exactly one exact match. No match, or several exact matches, fall
                ' through to the substring query.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                ' The LIKE pattern is built in SQL around the bound value. Any % or _ characters
                ' in the typed text still act as wildcards.
                strSQL2 = "select * from mklfa where mklfa2 like '%' + @name + '%' and mklfa8 =1 order by mklfa2 asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                ElseIf kk2 >= 0 Then
                    For x2 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(x2)
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    Next
                    ListBox2.Visible = True
                    ' BringToFront keeps the list drawn above any neighbouring controls it
                    ' overlaps.
                    ListBox2.BringToFront()
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5667")
        End Try
    End Sub
    ''' <summary>
    ''' When focus leaves the center box, the text is resolved to a single mklfa name. An exact
    ''' match leaves the text as it is. No substring match clears the text. One substring match
    ''' replaces the text with the full name. Several matches put the choices in ListBox2 and move
    ''' focus there.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Try
            ListBox2.Items.Clear()
            Dim tt As String
            tt = TextBox1.Text.Trim
            If tt = "" Then
                ListBox2.Visible = False
                Exit Sub
            End If
            If tt.Length > 1 Then
                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 = @name order by mklfa2 asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' One exact row means the typed name is already complete, so nothing more is done.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 like '%' + @name + '%' order by mklfa2 asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name", tt)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    TextBox1.Focus()
                    TextBox1.SelectAll()
                    ListBox2.Visible = False
                    ' Setting Text to "" raises TextBox1_TextChanged, which hides the list on
                    ' empty text.
                    TextBox1.Text = ""
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Assigning the full name also raises TextBox1_TextChanged. With one exact
                    ' row, that handler keeps the list hidden.
                    TextBox1.Text = data_row2("mklfa2")
                    ListBox2.Visible = False
                ElseIf kk2 > 0 Then
                    For x2 = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(x2)
                        ListBox2.Items.Add(data_row2("mklfa2"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ' Moving focus raises ListBox2_Enter, which preselects the first name.
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5668")
        End Try
    End Sub
    ''' <summary>
    ''' Enter hands focus to the suggestion list. Escape empties the center filter and hides the
    ''' list.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ListBox2.Select()
            ListBox2.Focus()
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            TextBox1.Text = ""
            ListBox2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Lists every mklfa name with mklfa8 = 1, with no text filter, so a name can be picked by
    ''' hand.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Try
            ListBox2.Items.Clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For x2 = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(x2)
                    ListBox2.Items.Add(data_row2("mklfa2"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            Else
                ListBox2.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5669")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the chosen name into TextBox1, which reruns the TextBox1_TextChanged lookup. With no
    ''' item selected, SelectedItem is Nothing and the text becomes empty.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        TextBox1.Text = ListBox2.SelectedItem
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Preselecting item 0 lets Enter accept the first name straight away. A list of one name is
    ''' accepted as soon as it gets focus, and then it is hidden.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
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
        ' Enter accepts the selection in the same way as a double-click.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            Call ListBox2_DoubleClick(sender, e)
        End If
        ' Escape hides the list and selects the center text, leaving that text unchanged.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ListBox2.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Searches the bond1 notes for TextBox2's text on every change. Nothing is queried until the
    ''' trimmed text has at least two characters, so shorter input only clears the grid.
    ''' RadioButton2 chooses a substring match and RadioButton1 an exact match. Within each, the
    ''' branch, user and center filters choose the WHERE clause.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Dim bnumb As String
        Try
            Dim row1 As Integer
            Cursor = Cursors.WaitCursor
            ' row1 is the index of the last grid row added, so it starts one before the first row.
            row1 = -1
            DataGridView1.Rows.Clear()
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim tt = TextBox2.Text.Trim
            If tt.Length > 1 Then
                If RadioButton2.Checked = True Then
                    If ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                        ' With no filter set, only the note and the date range restrict the rows.
                        strSQL5 = "select * from bond1 where bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bname = @user and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon1 = @center and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bname = @user and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bon1 = @center and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bname = @user and bon1 = @center and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "" And ComboBox7.Text <> "" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bname = @user and bon1 = @center and bon26 like '%' + @note + '%' and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    End If
                ElseIf RadioButton1.Checked = True Then
                    If ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                        ' RadioButton1 requires bon26 to equal the whole trimmed note, rather than
                        ' merely contain it.
                        strSQL5 = "select * from bond1 where bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bname = @user and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon1 = @center and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text <> "عرض الكل" And TextBox1.Text.Trim = "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bname = @user and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bon1 = @center and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text = "عرض الكل" And ComboBox7.Text <> "" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bname = @user and bon1 = @center and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    ElseIf ComboBox3.Text <> "" And ComboBox7.Text <> "" And TextBox1.Text.Trim <> "" Then
                        strSQL5 = "select * from bond1 where bon13 = @branch and bname = @user and bon1 = @center and bon26 = @note and dedate >= @from And dedate <= @to order by dedate, bnumber"
                    End If
                End If
                ' Every branch above shares this step. @note comes from TextBox2 along with the
                ' other filters.
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                add_search_parameters(data_adapter5)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    ' One grid row per voucher number. Only adjacent rows with the same bnumber
                    ' collapse. Rows 12, 12, 13, 12 give grid rows 12, 13, 12. The query orders by
                    ' dedate then bnumber, so each voucher's rows come out together.
                    For x5 = 0 To kk5
                        data_row5 = data_set5.Tables(0).Rows(x5)
                        If x5 = 0 Then
                            ' bnumb keeps the voucher number of the last grid row written, for
                            ' comparison with the next dataset row.
                            bnumb = data_row5("bnumber")
                            DataGridView1.Rows.Add()
                            row1 = row1 + 1
                            DataGridView1.Rows(row1).Cells("Column10").Value = data_row5("dedate")
                            DataGridView1.Rows(row1).Cells("Column11").Value = "سند قيد"
                            DataGridView1.Rows(row1).Cells("Column12").Value = data_row5("bnumber")
                            DataGridView1.Rows(row1).Cells("Column13").Value = data_row5("bon20")
                            DataGridView1.Rows(row1).Cells("Column9").Value = data_row5("bon19")
                            DataGridView1.Rows(row1).Cells("Column19").Value = data_row5("bon21")
                            DataGridView1.Rows(row1).Cells("Column14").Value = data_row5("bon26")
                            DataGridView1.Rows(row1).Cells("Column15").Value = data_row5("bon1")
                            DataGridView1.Rows(row1).Cells("Column16").Value = data_row5("bon13")
                            DataGridView1.Rows(row1).Cells("Column17").Value = data_row5("bname")
                            DataGridView1.Rows(row1).Cells("Column18").Value = data_row5("bon15")
                        Else
                            ' CStr turns the cell value into text, so the comparison with bnumb is
                            ' between strings.
                            If CStr(data_row5("bnumber")) <> bnumb Then
                                bnumb = data_row5("bnumber")
                                DataGridView1.Rows.Add()
                                row1 = row1 + 1
                                DataGridView1.Rows(row1).Cells("Column10").Value = data_row5("dedate")
                                DataGridView1.Rows(row1).Cells("Column11").Value = "سند قيد"
                                DataGridView1.Rows(row1).Cells("Column12").Value = data_row5("bnumber")
                                DataGridView1.Rows(row1).Cells("Column13").Value = data_row5("bon20")
                                DataGridView1.Rows(row1).Cells("Column9").Value = data_row5("bon19")
                                DataGridView1.Rows(row1).Cells("Column19").Value = data_row5("bon21")
                                DataGridView1.Rows(row1).Cells("Column14").Value = data_row5("bon26")
                                DataGridView1.Rows(row1).Cells("Column15").Value = data_row5("bon1")
                                DataGridView1.Rows(row1).Cells("Column16").Value = data_row5("bon13")
                                DataGridView1.Rows(row1).Cells("Column17").Value = data_row5("bname")
                                DataGridView1.Rows(row1).Cells("Column18").Value = data_row5("bon15")
                            End If
                        End If
                    Next
                End If
            End If
            ' Coloring and numbering also run when the text is too short to search, in which case
            ' the grid is empty.
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5670")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Binds every filter that any search query can reference. It takes the current control text
    ''' trimmed, plus the date strings in strtdate and enddate. Each query names only some of these
    ''' parameters; the rest are sent and not referenced. Callers must set strtdate and enddate
    ''' first, or the previous search's dates are used.
    ''' </summary>
    Private Sub add_search_parameters(adapter As SqlDataAdapter)
        With adapter.SelectCommand.Parameters
            .AddWithValue("@branch", ComboBox3.Text.Trim)
            .AddWithValue("@user", ComboBox7.Text.Trim)
            .AddWithValue("@center", TextBox1.Text.Trim)
            .AddWithValue("@note", TextBox2.Text.Trim)
            .AddWithValue("@from", strtdate)
            .AddWithValue("@to", enddate)
        End With
    End Sub
    ''' <summary>
    ''' Gives rows alternating backgrounds, starting with Lavender: rows 0, 1, 2 and 3 get Lavender,
    ''' Ivory, Lavender and Ivory. co records which colour the previous row received.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim co As Integer
            For aa As Integer = 0 To dgv.Rows.Count - 1
                If aa = 0 Then
                    dgv.Rows(aa).DefaultCellStyle.BackColor = Color.Lavender
                    co = 1
                ElseIf co = 1 Then
                    dgv.Rows(aa).DefaultCellStyle.BackColor = Color.Ivory
                    co = 0
                Else
                    dgv.Rows(aa).DefaultCellStyle.BackColor = Color.Lavender
                    co = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers, skipping the grid's new-entry row so it stays
    ''' unnumbered. The header width is set on DataGridView1, whichever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 60
            Dim i As Integer = 1
            For Each R As DataGridViewRow In dgv.Rows
                If Not R.IsNewRow Then
                    R.HeaderCell.Value = i.ToString()
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the context menu caption from the current row, not from the mouse position. The row's
    ''' type label and voucher number are saved in mhm2 and mhm1 for ToolStripMenuItem3_Click. With
    ''' no current cell or row, the nested Try leaves without a message.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim currentMouseOverRow As Integer
            Try
                Dim currentMouseOverColumn As Integer = DataGridView1.CurrentCell.ColumnIndex
                currentMouseOverRow = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm2 = DataGridView1.Rows(currentMouseOverRow).Cells("Column11").Value
                mhm1 = DataGridView1.Rows(currentMouseOverRow).Cells("Column12").Value
            Catch ex As Exception
                Exit Sub
            End Try
            ' An empty cell, or one never set, compares equal to "" here. In that case the saved
            ' number is cleared and the caption shows no suffix.
            If mhm2 = "" Then
                mhm1 = ""
                mhm2 = ""
                ToolStripMenuItem3.Text = "إظهار"
            Else
                ToolStripMenuItem3.Text = "إظهار " & mhm2 & " " & mhm1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5671")
        End Try
    End Sub
    ''' <summary>
    ''' Passes the saved voucher number to Form120 through the global number and opens that form
    ''' modelessly. If mhm1 is empty, the form receives an empty number.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Try
            number = mhm1
            Dim a120 As New Form120
            a120.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5672")
        End Try
    End Sub
    ''' <summary>
    ''' The first click of a double-click has already raised MouseUp, so mhm1 holds the clicked
    ''' row's number when this runs.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Call ToolStripMenuItem3_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Copies the grid into the caltevik report table and opens Report355.rdlc.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Must run first: it sets cr11, the last grid row index that the loop below copies.
            Call lap_datagridveiw1()
            ' Runs before any insert, with the same tarkhname that is written into each new
            ' caltevik row.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim u_kaid As String
            Dim reportTitle As String
            ' An empty or zero bas63 gives u_kaid a fixed program caption. Any other value leaves
            ' the caption blank.
            If bas63 = "" Then
                u_kaid = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                u_kaid = "برنامج ليبرا للمحاسبة"
            Else
                u_kaid = ""
            End If
            reportTitle = "تقرير بحث ملاحظات سندات القيد"
            ' The report header comes from the hamzatt row for this title and the current user.
            ' Its hamza fields are copied only when exactly one such row exists; otherwise blanks
            ' are passed.
            query3 = "select * from hamzatt where hamza1 = @title and hamza15 = @user"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@title", reportTitle)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user", user_name)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim b As Integer
            ' Writes one caltevik row per grid row from 0 to cr11, with b as the 1-based serial.
            ' With an empty grid, cr11 is -1, so nothing is inserted and the report still opens.
            For nt = 0 To cr11
                b = nt + 1
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' Arguments are positional. Column9 and Column19 follow the serial b, after
                    ' Column18, so their order must match Insert_record_caltevik's parameter list.
                    Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, bas676, data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), u_kaid, DataGridView1.Rows(nt).Cells("Column10").Value, DataGridView1.Rows(nt).Cells("Column11").Value, DataGridView1.Rows(nt).Cells("Column12").Value, DataGridView1.Rows(nt).Cells("Column13").Value, DataGridView1.Rows(nt).Cells("Column14").Value, DataGridView1.Rows(nt).Cells("Column15").Value, DataGridView1.Rows(nt).Cells("Column16").Value, DataGridView1.Rows(nt).Cells("Column17").Value, DataGridView1.Rows(nt).Cells("Column18").Value, b, DataGridView1.Rows(nt).Cells("Column9").Value, DataGridView1.Rows(nt).Cells("Column19").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    ' Same layout as the call above, with empty header fields. tarkhname, bas676,
                    ' u_kaid and the grid cells keep the same positions.
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", u_kaid, DataGridView1.Rows(nt).Cells("Column10").Value, DataGridView1.Rows(nt).Cells("Column11").Value, DataGridView1.Rows(nt).Cells("Column12").Value, DataGridView1.Rows(nt).Cells("Column13").Value, DataGridView1.Rows(nt).Cells("Column14").Value, DataGridView1.Rows(nt).Cells("Column15").Value, DataGridView1.Rows(nt).Cells("Column16").Value, DataGridView1.Rows(nt).Cells("Column17").Value, DataGridView1.Rows(nt).Cells("Column18").Value, b, DataGridView1.Rows(nt).Cells("Column9").Value, DataGridView1.Rows(nt).Cells("Column19").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next
            ' lode_rep names the report file, and it is set before Form76 is created and shown.
            lode_rep = "Report355.rdlc"
            Dim a76 As New Form76
            a76.Text = "تقرير بحث ملاحظات سندات القيد"
            a76.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5673")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the leading grid rows whose first cell is non-empty, leaving the last such index in
    ''' cr11, and deselects each row it reads. The loop stops at the first empty or unset first
    ''' cell, such as the new-entry row. Past the last row, Rows(i) throws and the empty Catch ends
    ''' the loop in the same way. Three filled rows give cr11 = 2.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i As Integer = 0 To 10000000
                Dim ddc As String = DataGridView1.Rows(i).Cells(0).Value
                Me.DataGridView1.Rows(i).Selected = False
                If ddc = "" Then
                    Exit Sub
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets the start date to the ffdate default used at load; the grid is not refreshed here.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DateTimePicker1.Value = ffdate
    End Sub
    ''' <summary>
    ''' Moves the end date to the current moment, without rerunning a search.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now
    End Sub
    ''' <summary>
    ''' Steps the start one day forward and sets the end to the same value, so the range covers that
    ''' single day once the dates are formatted. The grid is not refreshed until a search runs.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub
    ''' <summary>
    ''' Same as Button3, but one day back.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub
End Class
