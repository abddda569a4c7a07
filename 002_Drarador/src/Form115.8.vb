' Runs the bill-entry screen: starting a new bill, choosing its customer account, and setting its
' currency rate. ToolStripButton1 resets the form. It takes a fresh number from Get_number,
' applies defaults from shared settings, rebuilds a 400-row grid through Cler_datagrid, and sets
' the discount mode and focus. Choosing an account goes from TextBox2 to ListBox2. Typing searches
' treetable by acom, first for an exact match and then for a substring match, and fills ListBox2
' with the results. Picking an item by double-click, Enter or leaving the list writes it back,
' sets the payment combo from trea3, and calls Prev with the account, the date, the currency and
' now_orderz. Handlers share module-level variables such as ado, first, kk2 and data_set2, so one
' query's results overwrite another's. Setting ado to 1 just before a programmatic text change
' stops the next TextChanged search.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Drawing.Printing
Partial Public Class Form115
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True only while Escape is handled in ListBox2_KeyPress, so ListBox2_Leave, raised as focus
    ''' returns to TextBox2, does not pick an item.
    ''' </summary>
    Private esc_list As Boolean = False



    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' When prossss1 is 1 the whole reset is skipped and the current bill stays as it is.
            If prossss1 = 1 Then
                Exit Sub
            End If
            new_bill = "N"
            hlaa = "n"
            ' ToolStripButton2 is disabled when both ubuya and ubuyu are 0 and enabled when both
            ' are 1. Any other mix leaves it unchanged. Non-numeric text makes CDbl throw, which
            ' ends the reset in the Catch below.
            If CDbl(ubuya) = 0 And CDbl(ubuyu) = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf CDbl(ubuya) = 1 And CDbl(ubuyu) = 1 Then
                ToolStripButton2.Enabled = True
            End If
            ProgressBar1.Value = 0
            ' Get_number leaves its result in new_number, which becomes the bill number shown in
            ' ToolStripTextBox1.
            Get_number("bill")
            now_number_bill115 = new_number
            old_num = 0
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill115
            Label68.Text = ""
            Lod_c4()
            ComboBox4.Text = paybox
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton4.Enabled = False
            Label12.Text = bas42
            TextBox2.Text = ""
            ListBox2.Visible = False
            Label29.Text = "0"
            Lode_comb3()
            TextBox7.Text = ""
            TextBox3.Text = ""
            Lode_comb19()
            ComboBox19.Text = ""
            TextBox4.Text = ""
            DomainUpDown1.Text = "1"
            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""
            Label48.Text = "0"
            Label216.Text = "0"
            Lode_comb2()
            ComboBox1.Text = dpayw
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            ' pmony picks the default price-type text for ComboBox6. A value outside 0 to 9 leaves
            ' the combo's previous text, and d_price1 copies whatever text results.
            If pmony = 0 Then
                ComboBox6.Text = "مستهلك"
            ElseIf pmony = 1 Then
                ComboBox6.Text = "مفرق"
            ElseIf pmony = 2 Then
                ComboBox6.Text = "تصدير"
            ElseIf pmony = 3 Then
                ComboBox6.Text = "موزع"
            ElseIf pmony = 4 Then
                ComboBox6.Text = "1/2جملة"
            ElseIf pmony = 5 Then
                ComboBox6.Text = "جملة"
            ElseIf pmony = 6 Then
                ComboBox6.Text = "آخر بيع"
            ElseIf pmony = 7 Then
                ComboBox6.Text = "السعر الوسطي"
            ElseIf pmony = 8 Then
                ComboBox6.Text = "آخر شراء"
            ElseIf pmony = 9 Then
                ComboBox6.Text = "سعرآخر بيع للزبون"
            End If
            d_price1 = ComboBox6.Text
            ComboBox7.Text = m_buy
            ComboBox8.Text = m_fdis_b
            ComboBox9.Text = m_tran_b
            ComboBox10.Text = paybox
            ComboBox11.Text = bas37
            Label16.Text = "0"
            Label23.Text = "0"
            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label2.Text = "0"
            Label22.Text = "0"
            TextBox17.Text = "0"
            ' Must run before the bbar block below, which addresses Rows(0) of the rebuilt grid.
            Cler_datagrid()
            ' TextBox2 was cleared above, so Acc_price takes its empty-text branch and sets coos2
            ' to 0. has_jlsa therefore always becomes 0 here.
            Acc_price()
            has_jlsa = coos2
            ' bdis 1 or 2 enables TextBox18 and sets cli to the same number. bdis 0 disables
            ' TextBox18 and sets cli to 0. Any other value leaves the radio buttons and cli as
            ' they were.
            If bdis = 1 Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                Button4.Text = "خصم بالضرب"
                cli = 1
            ElseIf bdis = 2 Then
                RadioButton4.Checked = True
                TextBox18.Enabled = True
                Button4.Text = "خصم بالتقسيم"
                cli = 2
            ElseIf bdis = 0 Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                Button4.Text = "خصم بالقيمة"
                cli = 0
            End If
            ' bbar 1 puts the caret in the grid's first row, on Column1 if that column is visible
            ' and on Column2 otherwise. bbar 0 focuses the account box with the caret at its end.
            If bbar = 1 Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(1).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(2).Selected = True
                End If
            ElseIf bbar = 0 Then
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            first = 0
            add_fa = 0
            pay_push = 0
            doun = 0
            depk = 0
            lode_kid(0, 0)
            Label52.Text = 0
            Label50.Text = 0
            Label60.Text = ""
            TextBox12.Text = ""
            Label59.Text = ""
            Label58.Text = ""
            TextBox13.Text = ""
            Process6_Exited(sender, e)
            TabControl1.SelectedTab = TabItem1
            ' A new bill always opens on TabItem1 with TabControlPanel2 locked.
            TabControlPanel2.Enabled = False
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1117")
        End Try
    End Sub
    ''' <summary>
    ''' Sets coust_p from trea1 and coos2 from trea2 only when exactly one treetable row has acom
    ''' equal to TextBox2's untrimmed text. An empty box sets the fixed default name and coos2 = 0
    ''' instead.
    ''' </summary>
    Public Sub Acc_price()
        Try
            If TextBox2.Text.Trim = "" Then
                coust_p = "مستهلك"
                coos2 = 0
                Exit Sub
            End If
            Dim t As String = TextBox2.Text
            strsql11 = "select * from treetable where acom = @acom"
            data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@acom", t)
            data_set11 = New System.Data.DataSet
            data_adapter11.Fill(data_set11)
            ' Example: one row gives kk11 = 0 and the values are read. Two rows give 1 and none
            ' give -1, and both keep the earlier coust_p and coos2.
            kk11 = (data_set11.Tables(0).Rows.Count - 1)
            If kk11 = 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                coust_p = data_row11.Item("trea1")
                coos2 = data_row11.Item("trea2")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1137")
        End Try
    End Sub
    ''' <summary>
    ''' Empties the grid, adds 400 blank rows, colors and numbers them, then reloads Column11's
    ''' store list from stores1 with sdef descending. It has no Try, so a failed query surfaces in
    ''' the caller's Catch, such as ToolStripButton1's.
    ''' </summary>
    Public Sub Cler_datagrid()
        DataGridView1.Rows.Clear()
        Application.DoEvents()
        doa = 0
        ' first is 1 only while the 400 rows are being added and is 0 again afterwards.
        first = 1
        DataGridView1.Rows.Add(400)
        Application.DoEvents()
        first = 0
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
        Application.DoEvents()

        strSQL2 = "select * from stores1 order by sdef DESC"
        data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New System.Data.DataSet
        data_adapter2.Fill(data_set2)
        kk2 = (data_set2.Tables(0).Rows.Count - 1)

        Column11.Items.Clear()
        ' kk2 is Count - 1, so an empty stores1 gives -1 and the loop adds nothing.
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            Column11.Items.Add(data_row2.Item("sname"))
        Next
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val gives 0 for "0", an empty box or non-numeric text, so the rate box falls back to 1.
        ' Setting it raises this handler again, but Val("1") is 1 and the change stops there.
        If Val(TextBox1.Text.Trim) = "0" Then
            TextBox1.Text = 1
        End If
    End Sub
    ''' <summary>
    ''' Sets cr12 to the number of grid rows whose cell 0 or cell 1 holds text, and cr11 to the last
    ''' such row index, or -1 when none do. The loop runs past the grid's last row, and the
    ''' exception there ends it in the empty Catch with the counts covering every existing row.
    ''' </summary>
    Public Sub Lap_datagridveiw1()
        Try
            cr11 = -1
            cr12 = 0
            For r As Integer = 0 To 1000
                Dim kk122 As String = DataGridView1.Rows(r).Cells(0).Value
                Dim ff122 As String = DataGridView1.Rows(r).Cells(1).Value
                ' A Nothing cell converts to a Nothing string, which compares equal to "", so
                ' empty cells are not counted.
                If kk122 <> "" Or ff122 <> "" Then
                    cr12 = cr12 + 1
                    cr11 = r
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows the chosen currency in Label12 and sets the rate box. A currency other than bas42
    ''' takes cnumber from the currency table, falls back to 1 when none is found or the value is
    ''' blank, and stays editable. The bas42 currency is locked at 1. Prev then reruns with the
    ''' stored datese22.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Label12.Text = ComboBox3.Text
        Try

            If ComboBox3.Text <> bas42 Then
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New System.Data.SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", ComboBox3.Text)
                data_set = New System.Data.DataSet
                data_adapter.Fill(data_set)
                kk = (data_set.Tables(0).Rows.Count - 1)
                If kk >= 0 Then
                    ' kk is Count - 1, so when several rows share cname the last one gives the
                    ' rate.
                    data_row = data_set.Tables(0).Rows(kk)
                    TextBox1.Text = data_row.Item("cnumber")
                    If TextBox1.Text.Trim = "" Then
                        TextBox1.Text = 1
                    End If
                Else
                    TextBox1.Text = 1
                End If
                TextBox1.Enabled = True
            ElseIf ComboBox3.Text = bas42 Then
                TextBox1.Text = 1
                TextBox1.Enabled = False
            End If
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            If bbar = 1 Then
                Lap_datagridveiw1()
                DataGridView1.Select()
                DataGridView1.Focus()
                ' Moves to the first row after the last filled one. Example: rows 0 to 2 filled
                ' gives cr11 = 2 and row 3. An empty grid gives cr11 = -1 and row 0.
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1138")
        End Try
    End Sub

    ''' <summary>
    ''' Escape clears the account box and hides the list. Enter moves into ListBox2 only when it has
    ''' items, and ListBox2_Enter then selects the first item; otherwise focus stays in the box.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
            Exit Sub

        End If
        If e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
                Exit Sub

            Else
                TextBox2.Select()
                TextBox2.Focus()

            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = 0 Then
                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()

                dd = TextBox2.Text.Trim

                strSQL1 = "select * from treetable where acom = @dd and cchek = 1 order by aname asc"
                data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                data_set2 = New System.Data.DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count - 1)
                ' Exactly one active (cchek = 1) row with an equal acom hides the list. No match
                ' or several matches fall through to the substring search.
                If kk2 = 0 Then
                    ListBox2.Visible = False
                Else
                    ' The wildcards are joined to the parameter inside SQL, so the typed text goes
                    ' in as a value. Any % or _ it contains still acts as a LIKE wildcard.
                    strSQL1 = "select * from treetable where acom like '%' + @dd + '%' and cchek = 1 order by aname asc"
                    data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set2 = New System.Data.DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = (data_set2.Tables(0).Rows.Count - 1)
                    ' With no substring match the list hides and acount_exist is set to 1. One or
                    ' more matches fill and show the list in aname order.
                    If kk2 < 0 Then

                        ListBox2.Visible = False
                        TextBox2.Focus()
                        TextBox2.SelectionStart = TextBox2.Text.Length
                        acount_exist = 1
                        Exit Sub
                    ElseIf kk2 = 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ListBox2.Items.Add(data_row2.Item("acom"))
                        ListBox2.Visible = True
                        ListBox2.BringToFront()

                    ElseIf kk2 > 0 Then

                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            ListBox2.Items.Add(data_row2.Item("acom"))

                        Next
                        ListBox2.Visible = True
                        ListBox2.BringToFront()
                    End If
                End If
            End If
            ado = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1139")
        End Try
    End Sub

    ''' <summary>
    ''' An empty box resets Label29 to 0. A single exact match fills the account details and runs
    ''' Prev. Otherwise a substring search either offers to create the account or shows the matches
    ''' for picking.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            If TextBox2.Text = "" Then
                Label29.Text = 0
                Exit Sub

            End If
            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()

            strSQL1 = "select * from treetable where acom = @name1 and cchek = 1 order by aname asc"
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2.Item("acom")
                ' A trea24 value that Val reads as 0 is shown as an empty box.
                TextBox4.Text = data_row2.Item("trea24")
                If Val(TextBox4.Text.Trim) = 0 Then
                    TextBox4.Text = ""
                End If
                ' trea3 0 lets the user choose the payment type. 1 and 2 force one of two fixed
                ' texts and lock the combo.
                If data_row2.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row2.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row2.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                ' datese22 is stored in yyyy/MM/dd form, and the other handlers reuse it when they
                ' call Prev.
                datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
                ListBox2.Visible = False
                Exit Sub
            Else
                strSQL1 = "select * from treetable where acom like '%' + @name1 + '%' and cchek = 1 order by aname asc"
                data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
                data_set2 = New System.Data.DataSet
                data_adapter2.Fill(data_set2)
                kk2 = (data_set2.Tables(0).Rows.Count - 1)
            End If
            If kk2 < 0 Then
                ListBox2.Visible = False

                ' Declining clears the box and stops. Accepting keeps the typed name in new_name10
                ' and clears the box before Form102 is shown modally.
                If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                    TextBox2.Text = ""
                    TextBox2.Focus()
                    Exit Sub
                End If
                new_name10 = TextBox2.Text.Trim
                TextBox2.Text = ""
                Form102.ShowDialog()
            ElseIf kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("acom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1118")
        End Try
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            ' ado = 1 makes the TextChanged raised by the next line skip its search, and that
            ' handler sets ado back to 0.
            ado = 1
            TextBox2.Text = ListBox2.SelectedItem
            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New System.Data.SqlClient.SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New System.Data.DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count - 1)
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                If data_row22.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
                ' Unlike TextBox2_Leave, a zero trea24 is shown as it is rather than blanked.
                TextBox4.Text = data_row22.Item("trea24")
            End If

            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ' Hiding the list and focusing TextBox7 makes it lose focus, so ListBox2_Leave can run
            ' the same lookup and Prev again for the same text.
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1140")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the first item means Enter picks it straight away.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter reuses the double-click path.
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            esc_list = True
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
            ' esc_list is cleared only after focus has moved, so the Leave raised by that move
            ' sees it set.
            esc_list = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the only item when the list holds one, otherwise the selected item. With nothing
    ''' selected, SelectedItem is Nothing and the box is emptied. Then the same trea3 lookup and
    ''' Prev call as a double-click run.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        Try
            If esc_list Then
                Exit Sub
            End If
            If ListBox2.Items.Count - 1 = 0 Then
                ado = 1
                TextBox2.Text = ListBox2.Items(0)
            Else
                ado = 1
                TextBox2.Text = ListBox2.SelectedItem
            End If
            ' Clears ado again in case the assigned text equalled the old text and raised no
            ' TextChanged.
            ado = 0

            query22 = "select * from treetable where acom = @acom "
            data_adapter22 = New System.Data.SqlClient.SqlDataAdapter(query22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text.Trim)
            data_set22 = New System.Data.DataSet
            data_adapter22.Fill(data_set22)
            kk22 = (data_set22.Tables(0).Rows.Count - 1)
            If kk22 = 0 Then

                data_row22 = data_set22.Tables(0).Rows(kk22)
                If data_row22.Item("trea3") = 0 Then
                    ComboBox1.Enabled = True
                ElseIf data_row22.Item("trea3") = 1 Then
                    ComboBox1.Text = "نقدي"
                    ComboBox1.Enabled = False
                ElseIf data_row22.Item("trea3") = 2 Then
                    ComboBox1.Text = "آجل"
                    ComboBox1.Enabled = False
                End If
            End If
            datese22 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Prev(TextBox2.Text.Trim, datese22, ComboBox3.Text, now_orderz)
            ListBox2.Visible = False
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1141")
        End Try
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        Try
            ListBox2.Items.Clear()
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ' Lists every active account, ordered by fraction, and focuses the list for picking.
            strSQL2 = "select * from treetable where cchek = 1 order by fraction asc"
            data_adapter2 = New System.Data.SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = (data_set2.Tables(0).Rows.Count - 1)
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2.Item("acom"))
            Next
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1142")
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers and recolors the rows after any removal so the row numbers stay sequential.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        AutoNumberDataGridRows(DataGridView1)
        Coloring_rows_DataGridView(DataGridView1)
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Reruns TextBox10's change logic whenever ComboBox5's selection changes.
        TextBox10_TextChanged(sender, e)

    End Sub

End Class
