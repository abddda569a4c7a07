' Drives an account-statement form. It fills lookup combo boxes with distinct employee column
' values and loads one account's dated debit and credit rows into DataGridView2, with a running
' balance and summary labels. It also provides two search-as-you-type pickers, each pairing a text
' box with a hidden list box (TextBox47 with ListBox22, TextBox4 with ListBox2): typing queries
' treetable for acom values containing the text, leaving or pressing Enter resolves the entry, and
' Enter or a double-click in the list copies the choice back. The flags nfff and nfff1 are raised
' while a list choice is copied into its text box, so the TextChanged that this raises does not
' start another search. The lod_c methods all reuse strSQL2, data_adapter2, data_set2, kk2 and
' data_row2, so each call replaces what the previous one left there.
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one account's movements into DataGridView2 and recomputes the totals and balance
    ''' labels. A load failure clears the grid and labels and shows the message.
    ''' </summary>
    Sub datag2(ByVal t1 As String)
        Try
            Try

                ' The name goes through Modify_table three times, each pass taking the previous
                ' result, and only the final value is put into the SQL below.
                name2 = Modify_table(t1)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' Sorting by dedate and then orderz makes the running balance in column 4 follow
                ' date order, with orderz settling the order of rows that share a date.
                strSQL10 = "select * from " & name2 & " order by dedate,orderz asc"
                data_adapter10 = New SqlClient.SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)

                ' kk10 is the last row index, or -1 for an empty table, in which case the loop
                ' below does not run and every total stays zero.
                kk10 = data_set10.Tables(0).Rows.Count - 1

            Catch ex As Exception
                ' If the query fails, the grid and totals are cleared and the message is shown.
                DataGridView2.Rows.Clear()
                Label79.Text = "" : Label83.Text = "" : Label78.Text = "" : Label81.Text = ""
                Label77.Text = "" : Label76.Text = ""
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2970")
                Exit Sub
            End Try

            ' Both Decimal totals start at zero and grow across the loop, so each row's balance
            ' includes every earlier row.
            Dim dbt As Decimal
            Dim cdt As Decimal

            DataGridView2.Rows.Clear()
            For i10 = 0 To kk10

                data_row10 = data_set10.Tables(0).Rows(i10)
                DataGridView2.Rows.Add()

                dbt = dbt + Val(data_row10("debt"))
                cdt = cdt + Val(data_row10("credit"))

                DataGridView2.Item(0, i10).Value = data_row10("dedate")
                ' A zero debit or credit is shown as a blank cell, so each row shows only the side
                ' that carries an amount.
                If Val(data_row10("debt")) = 0 Then
                    DataGridView2.Item(1, i10).Value = ""
                Else
                    DataGridView2.Item(1, i10).Value = data_row10("debt")
                End If
                If Val(data_row10("credit")) = 0 Then
                    DataGridView2.Item(2, i10).Value = ""
                Else
                    DataGridView2.Item(2, i10).Value = data_row10("credit")
                End If
                ' When both amounts are zero the row would show no amount at all, so the debit
                ' cell is set to "0" instead.
                If Val(data_row10("debt")) = 0 And Val(data_row10("credit")) = 0 Then
                    DataGridView2.Item(1, i10).Value = "0"
                End If
                DataGridView2.Item(3, i10).Value = data_row10("declaration")
                ' Running balance after this row: debits 100, then credit 30, then debit 50 give
                ' 100, 70 and 120.
                DataGridView2.Item(4, i10).Value = dbt - cdt
                DataGridView2.Item(5, i10).Value = data_row10("bkind")
                DataGridView2.Item(6, i10).Value = data_row10("bnumber")

            Next
            ' Colouring and numbering run only after every row exists, so they see the whole grid.
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)

            ' Label79 and Label83 hold the total debit and the total credit.
            Label79.Text = dbt
            Label83.Text = cdt

            ' The net balance goes to one side only: a positive difference goes to Label78, a
            ' negative one goes to Label81 as its absolute value, and the other label gets 0.
            If (dbt - cdt) > 0 Then

                Label78.Text = dbt - cdt
                Label81.Text = 0
            ElseIf (dbt - cdt) < 0 Then

                Label81.Text = Math.Abs(dbt - cdt)
                Label78.Text = 0
            ElseIf (dbt - cdt) = 0 Then

                Label81.Text = 0
                Label78.Text = 0
            End If


            ' With debits of 150 and credits of 100, Label78 is 50 and Label81 is 0. Label77 is
            ' then 0 + 150 = 150 and Label76 is 50 + 100 = 150, so both end up equal to the larger
            ' of the two totals.
            Label77.Text = Val(Label81.Text) + Val(Label79.Text)
            Label76.Text = Val(Label78.Text) + Val(Label83.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2970")
        End Try

    End Sub

    ''' <summary>
    ''' Fills ComboBox6 with the distinct ecom values of employees whose chek is 3. Duplicates are
    ''' dropped by comparing each value only with the last one added, which works because the query
    ''' sorts by ecom so equal values are adjacent; for example, A, A, B gives A, B.
    ''' </summary>
    Sub lod_c6()
        Dim s, d As String
        Try
            Me.ComboBox6.Items.Clear()
            strSQL2 = "select * from employee where chek =3 order by ecom"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ' The first row is always added, and it seeds d for the comparisons that follow.
                If i = 0 Then
                    s = data_row2("ecom")
                    Me.ComboBox6.Items.Add(s)
                    d = s
                Else
                    s = data_row2("ecom")
                    ' An equal value is a repeat of the one just added and is skipped; a new value
                    ' is added and becomes the next value to compare against.
                    If s = d Then
                    Else
                        Me.ComboBox6.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            ' Clearing the text leaves no entry preselected after the reload.
            Me.ComboBox6.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2960")

        End Try
    End Sub
    ''' <summary>
    ''' Same adjacent-duplicate fill as lod_c6, but for ComboBox2 from the payment column of all
    ''' employee rows, with no chek filter.
    ''' </summary>
    Sub lod_c2()
        Dim s, d As String
        Try

            Me.ComboBox2.Items.Clear()
            strSQL2 = "select * from employee order by payment"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    s = data_row2("payment")
                    Me.ComboBox2.Items.Add(s)
                    d = s
                Else
                    s = data_row2("payment")
                    If s = d Then
                    Else
                        Me.ComboBox2.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            Me.ComboBox2.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2961")

        End Try
    End Sub

    ''' <summary>
    ''' Same adjacent-duplicate fill for ComboBox4 from pacount, sorted by pacount so repeats sit
    ''' next to each other.
    ''' </summary>
    Sub lod_c4()
        Dim s, d As String
        Try

            Me.ComboBox4.Items.Clear()
            strSQL2 = "select * from employee order by pacount"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    s = data_row2("pacount")
                    Me.ComboBox4.Items.Add(s)
                    d = s
                Else
                    s = data_row2("pacount")
                    If s = d Then
                    Else
                        Me.ComboBox4.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            Me.ComboBox4.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2961")

        End Try
    End Sub


    ''' <summary>
    ''' Same adjacent-duplicate fill for ComboBox1 from taa02 across all employee rows.
    ''' </summary>
    Sub lod_c1()
        Dim s, d As String
        Try
            Me.ComboBox1.Items.Clear()
            strSQL2 = "select * from employee order by taa02"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    s = data_row2("taa02")
                    Me.ComboBox1.Items.Add(s)
                    d = s
                Else
                    s = data_row2("taa02")
                    If s = d Then
                    Else
                        Me.ComboBox1.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            Me.ComboBox1.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2962")

        End Try
    End Sub

    ''' <summary>
    ''' Same adjacent-duplicate fill for ComboBox7 from taa30.
    ''' </summary>
    Sub lod_c7()
        Dim s, d As String
        Try
            Me.ComboBox7.Items.Clear()
            strSQL2 = "select * from employee order by taa30"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    s = data_row2("taa30")
                    Me.ComboBox7.Items.Add(s)
                    d = s
                Else
                    s = data_row2("taa30")
                    If s = d Then
                    Else
                        Me.ComboBox7.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            Me.ComboBox7.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2963")

        End Try
    End Sub

    ''' <summary>
    ''' Same adjacent-duplicate fill for ComboBox8 from taa58.
    ''' </summary>
    Sub lod_c8()
        Dim s, d As String
        Try

            Me.ComboBox8.Items.Clear()
            strSQL2 = "select * from employee order by taa58"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    s = data_row2("taa58")
                    Me.ComboBox8.Items.Add(s)
                    d = s
                Else
                    s = data_row2("taa58")
                    If s = d Then
                    Else
                        Me.ComboBox8.Items.Add(s)
                        d = s
                    End If
                End If
            Next
            Me.ComboBox8.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4199")

        End Try
    End Sub

    ''' <summary>
    ''' On opening, sets the toolbar renderer, colours and caption, builds the tree, fills the
    ''' ComboBox12 filter, and then runs the first toolbar button's handler so its work is done at
    ''' once.
    ''' </summary>
    Private Sub Form123_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        Me.BackColor = Color.FromArgb(255, 216, 228, 248)
        Me.ToolStripLabel1.Text = comp_name
        lode_tree()

        Me.ComboBox12.Items.Clear()
        strSQL3 = "select * from drarador026 "
        data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        kk3 = data_set3.Tables(0).Rows.Count - 1
        ' A fixed entry is added ahead of the taa01 values from drarador026 and is selected below,
        ' so the filter starts on it.
        Me.ComboBox12.Items.Add("كل الفروع")
        For i = 0 To kk3

            data_row3 = data_set3.Tables(0).Rows(i)
            Me.ComboBox12.Items.Add(data_row3("taa01"))

        Next
        Me.ComboBox12.Text = Me.ComboBox12.Items(0)
        ' The toolbar handler is called directly with the load event's arguments rather than
        ' through a click.
        ToolStripButton1_Click(sender, e)
        ' The progress bar is reset after the toolbar handler has run.
        Me.ProgressBar1.Value = 0
    End Sub
    ''' <summary>
    ''' Enter resolves the typed text exactly as leaving the box does, and Esc closes the list and
    ''' empties the box.
    ''' </summary>
    Private Sub TextBox47_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox47.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox47_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If Me.ListBox22.Visible Then
                Me.ListBox22.Visible = False
            ElseIf Me.ListBox22.Visible Then
                Me.ListBox22.Visible = False
            End If
            ' Emptying the text raises TextChanged, which hides ListBox22 again because the
            ' trimmed text is empty.
            Me.TextBox47.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Resolves what was typed in TextBox47 when focus leaves it or Enter is pressed: no match
    ''' reselects the text, one match fills the box, and several matches open ListBox22 for a
    ''' choice.
    ''' </summary>
    Private Sub TextBox47_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox47.Leave
        Try
            Dim query1 As String
            Dim gg As New DataSet
            Dim trimstr1 As String = Me.TextBox47.Text.Trim
            Me.ListBox22.Items.Clear()
            ' With empty text and no list showing there is nothing to resolve. If the list is
            ' showing, an empty text gives the pattern "%%", which matches every aend '1' entry.
            If trimstr1 = "" And Me.ListBox22.Visible = False Then
                Exit Sub
            End If
            ' AND binds before OR, so this is two groups that differ only in cchek being 0 or 1,
            ' both requiring aend '1' and a matching acom.
            query1 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 OR acom like @acom AND aend = '1' AND cchek = 1 order by aname asc"
            Dim data_adapter22 As New SqlClient.SqlDataAdapter(query1, CSUD)
            ' The text is wrapped in % signs so acom only has to contain it, not start with it.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", "%" & trimstr1 & "%")
            gg = New DataSet

            data_adapter22.Fill(gg)

            Dim kk222 As Integer
            kk222 = gg.Tables(0).Rows.Count - 1

            ' No match: the list is hidden and the text is selected so the user can type over it.
            If kk222 < 0 Then
                Me.ListBox22.Visible = False
                Me.TextBox47.Select()
                Me.TextBox47.Focus()
                Me.TextBox47.SelectAll()
            ElseIf kk222 = 0 Then
                data_row = gg.Tables(0).Rows(kk222)
                ' Setting the text raises TextChanged, which with nfff at 0 shows the list holding
                ' this single match. Hiding the list on the lines after this undoes that, so the
                ' two steps must stay in this order.
                Me.TextBox47.Text = data_row("acom")
                selbox = data_row("acom")
                Me.ListBox22.Visible = False
            ElseIf kk222 > 0 Then

                For i2 = 0 To kk222

                    data_row = gg.Tables(0).Rows(i2)
                    Me.ListBox22.Items.Add(data_row("acom"))
                Next
                Me.ListBox22.Visible = True
                Me.ListBox22.BringToFront()
                Me.ListBox22.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")

        End Try

    End Sub

    ''' <summary>
    ''' Searches as the user types. It is skipped while nfff is nonzero, which is the case only
    ''' while a list choice is being copied into the box.
    ''' </summary>
    Private Sub TextBox47_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox47.TextChanged
        If nfff = 0 Then
            Try
                Dim query1 As String
                Dim gg As New DataSet
                Dim trimstr1 As String = Me.TextBox47.Text.Trim

                Me.ListBox22.Items.Clear()
                If trimstr1 <> "" Then
                    query1 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 OR acom like @acom AND aend = '1' AND cchek = 1 order by aname asc"
                    Dim data_adapter22 As New SqlClient.SqlDataAdapter(query1, CSUD)
                    data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", "%" & trimstr1 & "%")
                    gg = New DataSet
                    data_adapter22.Fill(gg)
                    Dim kk222 As Integer
                    kk222 = gg.Tables(0).Rows.Count - 1

                    ' No match keeps focus in the box with the caret at the end and no selection,
                    ' so typing can continue.
                    If kk222 < 0 Then
                        Me.TextBox47.Focus()
                        Me.TextBox47.SelectionStart = Me.TextBox47.Text.Length
                        Me.TextBox47.SelectionLength = 0
                        Me.ListBox22.Visible = False
                    Else
                        ' A single match is only shown in the list, unlike the Leave handler, so
                        ' the text being typed is left untouched.
                        If kk222 = 0 Then
                            data_row = gg.Tables(0).Rows(kk222)
                            Me.ListBox22.Items.Add(data_row("acom"))
                            Me.ListBox22.Visible = True
                            Me.ListBox22.BringToFront()
                        ElseIf kk222 > 0 Then

                            For i2 = 0 To kk222

                                data_row = gg.Tables(0).Rows(i2)
                                Me.ListBox22.Items.Add(data_row("acom"))
                            Next
                            Me.ListBox22.Visible = True
                            Me.ListBox22.BringToFront()
                        End If
                    End If
                Else
                    Me.ListBox22.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")

            End Try
        End If
    End Sub

    ''' <summary>
    ''' With text in the box, reruns the typed search. With an empty box, lists every aend '1' entry
    ''' whose cchek is 0 or 1.
    ''' </summary>
    Private Sub Label98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label98.Click
        If Me.TextBox47.Text.Trim <> "" Then
            TextBox47_TextChanged(sender, e)
        Else
            Me.ListBox22.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = 0 OR aend = '1' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Me.ListBox22.Items.Clear()
            For i = 0 To kk1
                data_row = data_set1.Tables(0).Rows(i)
                Me.ListBox22.Items.Add(data_row("acom"))
                Me.ListBox22.Visible = True
                Me.ListBox22.BringToFront()
            Next
        End If
        ' Focus returns to the box with the caret at the end, so the list is shown without taking
        ' the cursor away.
        Me.TextBox47.Focus()
        Me.TextBox47.SelectionStart = Me.TextBox47.Text.Length
        Me.TextBox47.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' nfff is raised around the text assignment so TextChanged does not run a new search and
    ''' reopen the list that is being closed.
    ''' </summary>
    Private Sub ListBox22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox22.DoubleClick
        nfff = 1
        Me.TextBox47.Text = Me.ListBox22.SelectedItem
        Me.ListBox22.Visible = False
        nfff = 0
    End Sub

    ''' <summary>
    ''' Selecting the first item on entry means Enter picks a value straight away; without it,
    ''' SelectedItem would be empty.
    ''' </summary>
    Private Sub ListBox22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox22.Enter
        If Me.ListBox22.Items.Count >= 1 Then

            Me.ListBox22.SetSelected(0, True)

        End If
    End Sub

    ''' <summary>
    ''' Enter commits the highlighted item through the double-click path, and Esc closes the list
    ''' and returns focus to TextBox47 with its text selected.
    ''' </summary>
    Private Sub ListBox22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox22.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox22_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Me.ListBox22.Visible = False
            Me.TextBox47.Focus()
            Me.TextBox47.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same commit as ListBox22, for TextBox4, guarded by nfff1 so TextBox4_TextChanged skips its
    ''' search.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        nfff1 = 1
        Me.TextBox4.Text = Me.ListBox2.SelectedItem
        Me.ListBox2.Visible = False
        nfff1 = 0
    End Sub

    ''' <summary>
    ''' Preselects the first item so Enter can commit it immediately.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If Me.ListBox2.Items.Count >= 1 Then

            Me.ListBox2.SetSelected(0, True)

        End If
    End Sub

    ''' <summary>
    ''' Enter commits through the double-click path, and Esc closes ListBox2 and returns focus to
    ''' TextBox4.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            Me.ListBox2.Visible = False
            Me.TextBox4.Focus()
            Me.TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox47_KeyPress for TextBox4 and ListBox2; emptying the text lets TextChanged
    ''' hide the list.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox4_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If Me.ListBox2.Visible Then
                Me.ListBox2.Visible = False
            ElseIf Me.ListBox2.Visible Then
                Me.ListBox2.Visible = False
            End If
            Me.TextBox4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Works like TextBox47_Leave, except that matches may have aend '1' or '2'.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim query1 As String
            Dim gg As New DataSet
            Dim trimstr1 As String = Me.TextBox4.Text.Trim
            Me.ListBox2.Items.Clear()
            If trimstr1 = "" And Me.ListBox2.Visible = False Then
                Exit Sub
            End If
            ' Four OR groups cover every combination of aend '1' or '2' with cchek 0 or 1, each
            ' also requiring acom to contain the text.
            query1 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 or " &
                     "acom like @acom AND aend = '2' AND cchek = 0 OR " &
                     "acom like @acom AND aend = '1' AND cchek = 1 or " &
                     "acom like @acom AND aend = '2' AND cchek = 1 order by aname asc"
            Dim data_adapter22 As New SqlClient.SqlDataAdapter(query1, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", "%" & trimstr1 & "%")
            gg = New DataSet

            data_adapter22.Fill(gg)

            Dim kk222 As Integer
            kk222 = gg.Tables(0).Rows.Count - 1

            If kk222 < 0 Then
                Me.ListBox2.Visible = False
                Me.TextBox4.Select()
                Me.TextBox4.Focus()
                Me.TextBox4.SelectAll()
            ElseIf kk222 = 0 Then
                data_row = gg.Tables(0).Rows(kk222)
                ' As in TextBox47_Leave, the text assignment reopens ListBox2 through TextChanged,
                ' and the hide that follows closes it again.
                Me.TextBox4.Text = data_row("acom")
                selbox = data_row("acom")
                Me.ListBox2.Visible = False
            ElseIf kk222 > 0 Then

                For i2 = 0 To kk222

                    data_row = gg.Tables(0).Rows(i2)
                    Me.ListBox2.Items.Add(data_row("acom"))
                Next
                ' Several matches: ListBox2 takes focus, and its Enter handler selects the first
                ' item.
                Me.ListBox2.Visible = True
                Me.ListBox2.BringToFront()
                Me.ListBox2.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")

        End Try

    End Sub

    ''' <summary>
    ''' Search-as-you-type for TextBox4 over the same four aend and cchek groups, skipped while
    ''' nfff1 is nonzero.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If nfff1 = 0 Then
            Try
                Dim query1 As String
                Dim gg As New DataSet
                Dim trimstr1 As String = Me.TextBox4.Text.Trim

                Me.ListBox2.Items.Clear()
                If trimstr1 <> "" Then
                    query1 = "select * from treetable where acom like @acom AND aend = '1' AND cchek = 0 or " &
                             "acom like @acom AND aend = '2' AND cchek = 0 OR " &
                             "acom like @acom AND aend = '1' AND cchek = 1 or " &
                             "acom like @acom AND aend = '2' AND cchek = 1 order by aname asc"
                    Dim data_adapter22 As New SqlClient.SqlDataAdapter(query1, CSUD)
                    data_adapter22.SelectCommand.Parameters.AddWithValue("@acom", "%" & trimstr1 & "%")
                    gg = New DataSet
                    data_adapter22.Fill(gg)
                    Dim kk222 As Integer
                    kk222 = gg.Tables(0).Rows.Count - 1

                    If kk222 < 0 Then
                        Me.TextBox4.Focus()
                        Me.TextBox4.SelectionStart = Me.TextBox4.Text.Length
                        Me.TextBox4.SelectionLength = 0
                        Me.ListBox2.Visible = False
                    Else
                        ' A single match is listed without changing the text being typed.
                        If kk222 = 0 Then
                            data_row = gg.Tables(0).Rows(kk222)
                            Me.ListBox2.Items.Add(data_row("acom"))
                            Me.ListBox2.Visible = True
                            Me.ListBox2.BringToFront()
                        ElseIf kk222 > 0 Then

                            For i2 = 0 To kk222

                                data_row = gg.Tables(0).Rows(i2)
                                Me.ListBox2.Items.Add(data_row("acom"))
                            Next
                            Me.ListBox2.Visible = True
                            Me.ListBox2.BringToFront()
                        End If
                    End If
                Else
                    Me.ListBox2.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")

            End Try
        End If
    End Sub

End Class
