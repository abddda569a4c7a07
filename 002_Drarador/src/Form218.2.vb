' Drives a form for drarador015 transactions, where each transaction is a set of rows sharing the
' number taa01: header fields are read from its first row and grid lines from all of its rows.
' ToolStripButton1_Click starts a new transaction numbered one past the last. lode_b opens a
' stored transaction, and the number box and navigation buttons all go through it; it falls back
' to a new transaction when the number has no rows. Deleting removes the transaction's drarador015
' rows, together with the bond1, daily and per-account ledger rows reached through taa31. Fields
' such as bba, boi, doo1, k_num and the shared data_adapter, data_set and kk variables are
' overwritten by each routine, so a query's results must be read before the next query runs.
Imports System.Data.SqlClient
Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    Private Sub Form218_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both tool strips get renderers built from the same mnuColoring, so they draw with one
        ' colour table.
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

        ' number111 chooses how the form opens: 0 shows a blank new transaction, and any other
        ' value opens that stored number.
        If number111 = 0 Then
            ToolStripButton1_Click(sender, e)
        Else
            lode_b(number111)
        End If

    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets every field to a new transaction. The number, the account defaults and the lookup
    ''' lists all come from queries run on each click, so they reflect the tables as they are now.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try

            doo1 = 1
            ToolStripLabel4.Text = user_name
            ' The row at kk1 is the last one in taa01 order, and it supplies both the next number
            ' and the account defaults; e.g. a last taa01 of 41 gives a new number of 42.
            strSQL1 = "select * from drarador015 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim n, m, s, l, h As Integer
            Dim p1, p2, p3, p4, p5 As String
            ' kk1 is -1 when drarador015 is empty. The number then starts at 1 and the account
            ' defaults are blank.
            If kk1 >= 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val reads the leading number of the text, so a zero-padded value such as 000041
                ' still yields 41.
                n = Val(data_row1.Item("taa01"))
                n = n + 1

                ' The new transaction starts with the previous one's accounts: taa25, taa26,
                ' taa30, taa27 and taa33 end up in ComboBox1, 2, 10, 3 and 4 below.
                p1 = data_row1.Item("taa25")
                p2 = data_row1.Item("taa26")
                p5 = data_row1.Item("taa30")
                p3 = data_row1.Item("taa27")
                p4 = data_row1.Item("taa33")
            Else

                n = 1
                p1 = "" : p2 = "" : p5 = "" : p3 = "" : p4 = ""

            End If
            ToolStripTextBox1.Text = n
            ' bba holds the number of the transaction on screen, and the delete button reads bba,
            ' not the text box, so typing a number without loading it does not change what gets
            ' deleted.
            bba = ToolStripTextBox1.Text
            ' boi is "n" here and "o" after lode_b opens a stored transaction, so the two states
            ' differ in this shared field.
            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox13.Text = ""
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
            TextBox5.Text = "" : TextBox6.Text = "" : TextBox7.Text = ""

            ' ComboBox5, 7, 9 and 8 offer the distinct values already used in taa11, taa13, taa14
            ' and taa15. Each query sorts by its column so equal values sit together, and a value
            ' is added only when it differs from the previous one held in r1_n2; e.g. A, A, B
            ' gives A, B. On an empty table kk2 is -1 and the list stays empty.
            ComboBox5.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa11"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For m = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(m)
                If m = 0 Then
                    r1_n1 = data_row2.Item("taa11")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa11")
                    If r1_n1 <> r1_n2 Then
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox5.Text = ""

            ' ComboBox6, which maps to taa12, is only cleared; no list is loaded for it.
            ComboBox6.Items.Clear()
            ComboBox6.Text = ""

            ComboBox7.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa13"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For s = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(s)
                If s = 0 Then
                    r1_n1 = data_row2.Item("taa13")
                    ComboBox7.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa13")
                    If r1_n1 <> r1_n2 Then
                        ComboBox7.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox7.Text = ""

            ComboBox9.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa14"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For l = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(l)
                If l = 0 Then
                    r1_n1 = data_row2.Item("taa14")
                    ComboBox9.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa14")
                    If r1_n1 <> r1_n2 Then
                        ComboBox9.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox9.Text = ""

            ComboBox8.Items.Clear()
            strSQL2 = "select * from drarador015 order by taa15"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For h = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(h)
                If h = 0 Then
                    r1_n1 = data_row2.Item("taa15")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa15")
                    If r1_n1 <> r1_n2 Then
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox8.Text = ""

            TextBox8.Text = "0" : TextBox9.Text = "0"
            TextBox12.Text = "0" : TextBox10.Text = "0"
            Label22.Text = "0" : TextBox15.Text = "0" : Label31.Text = "0"

            TextBox11.Text = "" : DataGridView1.Rows.Clear()
            ' A new transaction gets 51 blank grid lines (0 to 50), while lode_b starts from 21
            ' and adds rows as lines arrive.
            For i = 0 To 50
                DataGridView1.Rows.Add()
            Next
            ' Colouring and numbering run after the rows exist, because both walk only the rows
            ' present when they are called.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            ComboBox1.Items.Clear() : ComboBox2.Items.Clear() : ComboBox3.Items.Clear()
            ComboBox4.Items.Clear() : ComboBox10.Items.Clear()
            ' All five account boxes list the same treetable accounts: only those with cchek = 0,
            ' sorted by aname but shown by acom.
            strSQL2 = "select * from treetable where cchek = 0  order by aname "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet : data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox1.Items.Add(data_row2.Item("acom"))
                ComboBox2.Items.Add(data_row2.Item("acom"))
                ComboBox3.Items.Add(data_row2.Item("acom"))
                ComboBox4.Items.Add(data_row2.Item("acom"))
                ComboBox10.Items.Add(data_row2.Item("acom"))
            Next
            ' Defaults are set as text rather than by selecting a list item, so an account no
            ' longer in the list still shows.
            ComboBox1.Text = p1
            ComboBox2.Text = p2
            ComboBox10.Text = p5
            ComboBox3.Text = p3
            ComboBox4.Text = p4
            Label29.Text = "N"
            ' Focus goes to the client box so typing can start at once.
            TextBox13.Select()
            TextBox13.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2726")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates Lavender and Ivory, starting with Lavender on row 0, so even rows are Lavender
    ''' and odd rows Ivory. Rows added later stay uncoloured until this runs again.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            ' This local Integer toggle hides the shared boi string, so colouring never alters the
            ' new/opened marker.
            Dim boi As Integer
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    boi = 1
                Else
                    If boi = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        boi = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        boi = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Header cells get 1, 2, 3 ... in row order, skipping the placeholder new row; e.g. 51 rows
    ''' are numbered 1 to 51.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The width is set on this form's DataGridView1 whichever grid is passed in.
            DataGridView1.RowHeadersWidth = 62
            '------Auto Number in Column Header for DataGridView

            Dim rowNum As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows

                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNum.ToString()
                    rowNum = rowNum + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub

    ' ---- Handlers and routines as in the sibling named in each summary; Form117 holds the same posting routines. ----

    ''' <summary>
    ''' Lists every account in ListBox2 to pick the client from, as the invoices' Label1 does.
    ''' </summary>
    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        ' The list is cleared first so repeated clicks do not pile up duplicates. Giving it focus
        ' lets ListBox2_Enter preselect the first account, so Enter can pick it straight away.
        Try
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable where cchek = 0 order by aname "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2("acom"))
            Next
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2736")
        End Try
    End Sub

    ''' <summary>
    ''' The picked account becomes the client (TextBox13).
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        ' SelectedIndex is -1 when nothing is chosen; the list still closes and focus still
        ' returns to the client box.
        If ListBox2.SelectedIndex >= 0 Then
            TextBox13.Text = ListBox2.SelectedItem.ToString
        End If
        ListBox2.Visible = False
        TextBox13.Focus()
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Preselecting item 0 lets an immediate Enter pick the first account. An empty list is
        ' skipped because selecting index 0 would fail on it.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the account and Escape closes the list, as in the invoices.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        ' ChrW(13) is Enter and ChrW(27) is Escape; Enter runs ListBox2_DoubleClick, so both ways
        ' of picking behave alike.
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(27) Then
            ListBox2.Visible = False
            TextBox13.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The seller's number must have nine characters or more, as Form117 checks it.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        ' This is only a warning: the text stays as typed and focus moves on. An empty box also
        ' triggers it.
        If TextBox2.Text.Length < 9 Then MsgBox("يرجى التأكد من رقم البائع ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
    End Sub

    ''' <summary>
    ''' As in the other forms' number boxes (Form176, Form11, Form127), a click does nothing itself.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' The account t1 (treetable.acom) gives the English name, the name and the number that the
    ''' bond1 rows carry, as Form120 fills them from trea11, aname and anumber. An unknown account
    ''' leaves the three empty.
    ''' </summary>
    Sub get_nannn(ByVal t1 As String)
        ' The three shared fields are blanked before the query, so a failed query also leaves them
        ' empty instead of holding the previous lookup. A Nothing t1 is sent as "". When several
        ' rows share acom, the last row returned wins, because the row at kk2 is read.
        Try
            E_Name_acc = ""
            Name_acc = ""
            code_acc = ""
            strSQL2 = "select * from treetable where acom = @acom"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", If(t1, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                E_Name_acc = data_row2.Item("trea11").ToString
                Name_acc = data_row2.Item("aname").ToString
                code_acc = data_row2.Item("anumber").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2728")
        End Try
    End Sub

    ''' <summary>
    ''' cr11 becomes the index of the last grid row that names an account (column 1), or -1 when
    ''' none does; the scan is Form120's.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim o As String
            ' The loop does not stop at the first blank, so gaps are passed over: lines in rows 0,
            ' 1 and 3 give cr11 = 3. Appending "" turns an empty or null cell into text before the
            ' trim.
            cr11 = -1
            For i = 0 To DataGridView1.Rows.Count - 1
                o = DataGridView1.Rows(i).Cells(1).Value & ""
                If o.Trim <> "" Then
                    cr11 = i
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens transaction t1 from drarador015, field for field as saave writes it, one grid line per
    ''' row; k_num and old_orderz1 keep its journal number and history order for updatee. A number
    ''' with no rows starts a new transaction.
    ''' </summary>
    Sub lode_b(ByVal t1 As String)
        Try
            ' Val turns non-numeric text into 0, and anything 0 or below becomes 1. The number is
            ' then zero-padded to six digits for the lookup: 7 becomes 000007, 123 becomes 000123,
            ' and 100000 or more is used as is.
            nnb = Val(t1)
            If nnb <= 0 Then nnb = 1
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If
            ' Rows come back in serial order; the header fields are read from the first row and
            ' the grid lines from all of them.
            strSQL3 = "select * from drarador015 where taa01 = @taa01 order by serial"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", snnb)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no rows the form switches to a new transaction, numbered one past the last
            ' stored number rather than the number that was asked for.
            If kk3 < 0 Then
                ToolStripButton1_Click(Me, EventArgs.Empty)
                Exit Sub
            End If
            data_row3 = data_set3.Tables(0).Rows(0)
            doo1 = 1
            boi = "o"
            ' The box and bba get the bare number (e.g. 7), not the padded form.
            ToolStripTextBox1.Text = nnb
            bba = nnb
            ToolStripLabel5.Visible = False
            DateTimePicker1.Text = data_row3.Item("taa02")
            TextBox13.Text = data_row3.Item("taa03")
            TextBox1.Text = data_row3.Item("taa04")
            TextBox2.Text = data_row3.Item("taa05")
            TextBox3.Text = data_row3.Item("taa06")
            TextBox4.Text = data_row3.Item("taa07")
            TextBox5.Text = data_row3.Item("taa08")
            TextBox6.Text = data_row3.Item("taa09")
            TextBox7.Text = data_row3.Item("taa10")
            ComboBox5.Text = data_row3.Item("taa11")
            ComboBox6.Text = data_row3.Item("taa12")
            ComboBox7.Text = data_row3.Item("taa13")
            ComboBox9.Text = data_row3.Item("taa14")
            ComboBox8.Text = data_row3.Item("taa15")
            TextBox8.Text = data_row3.Item("taa16")
            TextBox9.Text = data_row3.Item("taa17")
            TextBox10.Text = data_row3.Item("taa18")
            TextBox11.Text = data_row3.Item("taa20")
            ComboBox1.Text = data_row3.Item("taa25")
            ComboBox2.Text = data_row3.Item("taa26")
            ComboBox3.Text = data_row3.Item("taa27")
            ToolStripLabel4.Text = data_row3.Item("taa28")
            TextBox12.Text = data_row3.Item("taa29")
            ComboBox10.Text = data_row3.Item("taa30")
            ' taa31 is the same field the delete button follows into bond1, and taa32 is kept in
            ' old_orderz1.
            k_num = Val(data_row3.Item("taa31"))
            old_orderz1 = Val(data_row3.Item("taa32"))
            ComboBox4.Text = data_row3.Item("taa33")
            TextBox15.Text = data_row3.Item("taa34")
            Label31.Text = data_row3.Item("taa35")
            Label22.Text = data_row3.Item("taa19")
            ' The grid restarts with 21 blank rows.
            DataGridView1.Rows.Clear()
            For r = 0 To 20
                DataGridView1.Rows.Add()
            Next
            Dim g As Integer = 0
            For r = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(r)
                If (data_row3.Item("taa23") & "").Trim <> "" Then
                    If g >= DataGridView1.Rows.Count - 1 Then DataGridView1.Rows.Add()
                    DataGridView1.Item(0, g).Value = data_row3.Item("taa22")
                    DataGridView1.Item(1, g).Value = data_row3.Item("taa23")
                    DataGridView1.Item(2, g).Value = data_row3.Item("taa24")
                    g = g + 1
                End If
            Next
            ' Colouring and numbering are redone because rows may have been added during the load.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2729")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the transaction whose number is typed, as Form211 does with its calls.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ' Val gives 0 for "abc" or an empty box, and lode_b then opens transaction 1.
        lode_b(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter loads at once by running the Leave handler; leaving the box afterwards loads the
        ' same number a second time.
        If e.KeyChar = ChrW(Keys.Return) Then
            ToolStripTextBox1_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' First transaction, or a new one when there is none; as Form211.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            ' The first row in taa01 order gives the lowest number; with no rows at all, a new
            ' transaction starts.
            strSQL4 = "select * from drarador015 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                lode_b(Val(data_row4.Item("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2730")
        End Try
    End Sub

    ''' <summary>
    ''' Previous transaction, never below 1; as Form211.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Nothing happens at 1 or below, since a box of 1 gives 0 and fails the check. A missing
        ' previous number is not skipped over: lode_b finds no rows and starts a new transaction.
        If Val(ToolStripTextBox1.Text.Trim) - 1 >= 1 Then
            lode_b(Val(ToolStripTextBox1.Text.Trim) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Next transaction, never past the last; as Form211.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            ' t111 starts at 0, so on an empty table no move is made. The next number loads only
            ' if it does not pass the last stored one: with a last of 12, a box of 12 stays put
            ' and a box of 11 loads 12. A gap in the numbers makes lode_b start a new transaction.
            Dim t111 As Integer
            strSQL4 = "select * from drarador015 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                t111 = Val(data_row4.Item("taa01"))
            End If
            If t111 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lode_b(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2731")
        End Try
    End Sub

    ''' <summary>
    ''' Last transaction, or a new one when there is none; as Form211.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            ' The row at kk4 is the last one in taa01 order.
            strSQL4 = "select * from drarador015 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                lode_b(Val(data_row4.Item("taa01")))
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2732")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the opened transaction after confirmation: its ledger lines, bond1 and daily rows
    ''' (found as updatee finds them before it rewrites) and its drarador015 rows; then a new one.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' Any answer but OK leaves every table untouched.
            If MessageBox.Show("هل تريد حذف المعاملة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' The number comes from bba, the transaction last opened or started, and is padded to
            ' six digits the way lode_b pads it.
            nnb = bba
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb
            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb
            Else
                snnb = nnb
            End If
            strSQL3 = "select * from drarador015 where taa01 = @taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", snnb)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no drarador015 rows nothing is deleted, yet the success message and a fresh
            ' transaction still follow.
            If kk3 >= 0 Then
                ' taa31 of the last row, passed through Modify_num, gives the value matched
                ' against bond1.bnumber.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                nnb1 = Val(data_row3.Item("taa31"))
                snnb1 = Modify_num(nnb1)
                strSQL4 = "select * from bond1 where bnumber = @bnumber"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@bnumber", snnb1)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' Each bond1 line names an account in acount. Passing it through Modify_table
                ' three times gives the table whose rows of the fixed kind label and this bnumber
                ' are removed. This loop has to run before bond1 is deleted, because the bond1
                ' rows are what lead to those tables here.
                For i4 = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i4)
                    name2 = Modify_table(data_row4.Item("acount"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    delet_record5(name2, "bkind", "قيد", "bnumber", Val(snnb1))
                Next
                delet_record4("bond1", "bnumber", snnb1)
                ' Val drops any leading zeros, so the daily bkind matched is the label, a space
                ' and the bare number; e.g. a snnb1 of 000005 matches the label followed by 5.
                delet_record4("daily", "bkind", "قيد " & Val(snnb1))
                ' Each delete helper shows its own error and returns normally, so a failed step
                ' does not stop the later ones.
                delet_record4("drarador015", "taa01", snnb)
            End If
            MsgBox("تم حذف المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2733")
        End Try
    End Sub

    ''' <summary>
    ''' Writes one bond1 row: its 35 values go onto debt ... orderz and bon1 to bon20 by name. bon21 to bon40 are written
    ''' as Form120's save writes them for a line with no VAT and no note, since Form120 browses and reads these journals
    ''' too (Form120.9.vb:268-322) and a NULL there stops its load: bon24 (VAT) 0, bon25 1 on the journal's first line
    ''' (no row of its number yet) and 0 on the others, the rest empty (bon27 too: the journal is posted, not a draft).
    ''' </summary>
    Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String)


        '   Insert
        Dim oCmd2 As SqlClient.SqlCommand
        ' oCmd is a shared field that each call replaces with a fresh connection; oCmd2 and oCmd3
        ' both run on that same connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The count runs before the insert, so lines of one bnumber must be written in order.
            ' For three lines of journal 7, the first call sees 0 and gets bon25 "1", and the next
            ' two see 1 and 2 and get "0".
            Dim oCmd3 As New SqlClient.SqlCommand("select count(*) from " & table_name & " where bnumber = @bnumber", oCmd.Connection)
            oCmd3.Parameters.AddWithValue("@bnumber", If(t6, ""))
            Dim erly As String = If(CInt(oCmd3.ExecuteScalar()) = 0, "1", "0")
            ' table_name carries the column list, so prepare_insert builds "insert into bond1
            ' (debt,...) values (...)". The 15 named columns plus bon1 to bon40 make 55, matched
            ' by 35 arguments and 20 fixed values. t6 lands in bnumber, the same value counted
            ' above.
            prepare_insert(oCmd2, table_name & " (debt,credit,acount,declaration,dedate,bnumber,bkind,bnote,gacount,bal1,bal2,bname,brank,carde,orderz,bon1,bon2,bon3,bon4,bon5,bon6,bon7,bon8,bon9,bon10,bon11,bon12,bon13,bon14,bon15,bon16,bon17,bon18,bon19,bon20,bon21,bon22,bon23,bon24,bon25,bon26,bon27,bon28,bon29,bon30,bon31,bon32,bon33,bon34,bon35,bon36,bon37,bon38,bon39,bon40)", t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, "", "", "", "0", erly, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()


        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1713")
        Finally
            ' The connection closes in every case, and errors end in the message box, so the
            ' caller goes on to its next line.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line (33 values) into an account's ledger table, as Form3 does.
    ''' </summary>
    Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)


        '   Insert
        Dim oCmd2 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        ' With no column list, the 33 values must match the ledger table's columns in table order.
        ' The parameters are built before the connection opens.
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()

        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1714")
            ' Exit Sub still runs Finally, so the connection is closed.
            Exit Sub

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one drarador015 row (50 values) on the same pattern as insert_record.
    ''' </summary>
    Sub insert_record003(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)


        '   Insert
        Dim oCmd2 As SqlClient.SqlCommand
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        '   Open connection.

        oCmd2 = New SqlClient.SqlCommand("", oCmd.Connection)
        ' As in insert_record3, the 50 values must follow drarador015's column order because no
        ' column list is given.
        prepare_insert(oCmd2, table_name, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50)
        Try
            oCmd.Connection.Open()
            '   Insert oCmd.
            oCmd2.ExecuteNonQuery()


        Catch exp As Exception
            ' Display errors that occur when opening the database.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1713")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' As in Form3: the values go in as parameters @p0, @p1 ... in order.
    ''' </summary>
    Private Sub prepare_insert(ByVal command As SqlClient.SqlCommand, ByVal table_name As String, ByVal ParamArray values() As String)
        ' Parameter names run from @p0 to @p(n-1) in argument order, and a Nothing value is sent
        ' as "". E.g. three values give "insert into T values ( @p0,@p1,@p2)".
        Dim names(values.Length - 1) As String
        For k As Integer = 0 To values.Length - 1
            names(k) = "@p" & k
            command.Parameters.AddWithValue(names(k), If(values(k), ""))
        Next k
        ' table_name is placed into the text as given, so it may carry a column list. The number
        ' of values must match the number of target columns, or the server rejects the statement.
        command.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose t1 equals t2; as in Form120.
    ''' </summary>
    Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Only the value is a parameter; the table and column names are joined into the text and
        ' must be exact names. A Nothing t2 matches "" only, and every matching row is removed.
        Dim strSQL14 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        oCmd14.Parameters.AddWithValue("@t2", If(t2, ""))
        Try


            oCmd.Connection.Open()

            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1233")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose t1 equals t2 and t3 equals t4; as in Form120.
    ''' </summary>
    Sub delet_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Both conditions must hold: a ledger row is removed only when its kind and its number
        ' both match.
        Dim strSQL14 As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"
        Dim oCmd14 As SqlCommand = New SqlCommand(strSQL14, oCmd.Connection)
        oCmd14.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd14.Parameters.AddWithValue("@t4", If(t4, ""))
        Try


            oCmd.Connection.Open()

            oCmd14.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1232")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes one daily row (34 values), as Form120's journal voucher does; the module's
    ''' insert_record5 takes 79.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' t11 is the one Integer argument, and CStr turns it into text, so all 34 values go as
            ' strings and a Nothing value goes as "".
            Dim vals As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
            ' The statement is built the way prepare_insert builds it: for table T it reads
            ' "insert into T values ( @p0,@p1,...,@p33)".
            Dim str As String = "insert into " + table_name + " values ( "
            For n = 0 To vals.Length - 1
                str += If(n = 0, "", ",") + "@p" + CStr(n)
            Next
            str += ")"

            Dim cmd_h As New SqlCommand(str, oCmd.Connection)
            For n = 0 To vals.Length - 1
                cmd_h.Parameters.AddWithValue("@p" + CStr(n), If(vals(n), ""))
            Next
            oCmd.Connection.Open()
            cmd_h.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - R1226")
        Finally
            ' The connection is closed here whether the insert worked or the error box was shown.
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
