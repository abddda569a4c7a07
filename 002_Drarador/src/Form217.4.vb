' Supports Form217's account lookup, store and combo loading, DataGridView1 row menus and per-row
' price lookup. Typing three or more characters in TextBox2 queries treetable, first for an exact
' acom match and then for a partial one, and fills ListBox2 with the matches. Leaving TextBox2
' does one of three things: it accepts a single exact match, shows the candidates, or asks whether
' the typed name should go to Form102. A choice from ListBox2 is written back with the shared ado
' flag set to "1", so the next TextChanged skips its lookup and clears the flag. Grid clicks copy
' the current row's code and name into the shared i_kode and i_name, which
' ToolStripMenuItem12_Click and def_pri read instead of taking arguments. Handlers reuse shared
' adapter, dataset and row fields, so one handler's results last only until another refills them.
Imports System.Data.SqlClient

Partial Public Class Form217
    Inherits Form

    ''' <summary>
    ''' Builds suggestions while typing. Text under three characters hides the list. A single exact
    ''' acom match also hides it, leaving the text for TextBox2_Leave to accept.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        Try
            If ado = "0" Then

                ' Empty text, including the clear done by Esc, stops here before the list is
                ' touched.
                If TextBox2.Text.Trim = "" Then Exit Sub

                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim

                If dd.Length < 3 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If

                strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index: -1 for no rows, 0 for exactly one row.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 = "0" Then

                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    Exit Sub
                End If

                ' Partial match: typing abc finds every account whose cchek is not '2' and whose
                ' acom contains abc, ordered by aname.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' With no partial match the caret is put back at the end of the text so typing can
                ' continue, and acount_exist is set to "1".
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    acount_exist = "1"

                ElseIf kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))

                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)

                        ListBox2.Items.Add(data_row2("acom"))
                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
            ' Also reached when the lookup was skipped, which makes the ado skip flag last for one
            ' text change only.
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4910")
        End Try

    End Sub

    ''' <summary>
    ''' On leaving, a single exact match is replaced by the stored acom text. Otherwise the partial
    ''' matches are listed and focus moves to ListBox2. With no matches, a Yes/No prompt is shown.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Leave

        Try
            If TextBox2.Text.Trim = "" Then
                Exit Sub
            End If
            name1 = TextBox2.Text.Trim
            ListBox2.Items.Clear()

            strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 = "0" Then

                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("acom")
                ListBox2.Visible = False
            Else
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name1)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 < 0 Then
                    ListBox2.Visible = False

                    ' Yes stores the typed name in new_name10 and clears TextBox2 before Form102
                    ' is shown modally. No only clears the box and keeps focus on it.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        new_name10 = TextBox2.Text.Trim
                        TextBox2.Text = ""
                        Form102.ShowDialog()

                    Else
                        TextBox2.Text = ""
                        TextBox2.Focus()
                    End If

                    Exit Sub
                ElseIf kk2 >= 0 Then
                    ' Reached with one or more partial matches. Focusing the list fires
                    ' ListBox2_Enter, which selects the first item.
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)

                        ListBox2.Items.Add(data_row2("acom"))

                    Next i
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                    ListBox2.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4911")
        End Try
    End Sub

    ''' <summary>
    ''' Esc cancels the entry; clearing the text fires TextChanged, which exits on the empty text.
    ''' Enter moves into the list only when it holds suggestions.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
            Exit Sub

        ElseIf e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Preselecting item 0 gives Enter and Leave a SelectedItem whenever the list is not empty.
    ''' </summary>
    Private Sub ListBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter accepts the selected item through the double-click path.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then
            ' The list is emptied first, so its Leave takes no suggestion.
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            TextBox7.Focus()
            TextBox7.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' ado is set before TextBox2 is written so the resulting TextChanged does not search again.
    ''' Moving focus away then runs ListBox2_Leave, which resets ado to "0".
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        Try
            ado = "1"
            Dim st As String
            st = ListBox2.SelectedItem
            TextBox2.Text = st
            ListBox2.Visible = False
            TextBox7.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4912")
        End Try
    End Sub

    ''' <summary>
    ''' With exactly one suggestion, that item is taken even when nothing is selected. Otherwise
    ''' SelectedItem is used, and if it is Nothing (no selection, or a list emptied by Esc) TextBox2
    ''' is left unchanged.
    ''' </summary>
    Private Sub ListBox2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Leave
        Try
            Dim st As String

            ' Sets the skip flag so applying the chosen text does not run a new lookup.
            ado = "1"

            If ListBox2.Items.Count - 1 = "0" Then
                st = ListBox2.Items(0)
            Else
                st = ListBox2.SelectedItem
            End If

            If st IsNot Nothing Then TextBox2.Text = st
            ' Reset here as well because TextChanged does not fire when the chosen text equals the
            ' current text, which would otherwise leave the flag set.
            ado = "0"

            ListBox2.Visible = False
            TextBox7.Select()
            TextBox7.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4913")
        End Try
    End Sub

    ''' <summary>
    ''' Ticks cell 0 of the current row, or of row 0 when there is no current row, then runs
    ''' Button1_Click. Any error is discarded.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try

            Dim r As Integer
            Try
                r = DataGridView2.CurrentRow.Index.ToString()
            Catch
                r = 0
            End Try
            DataGridView2.Rows(r).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox2 with store names from stores1 in sdef order. It sets storese to sname1 of
    ''' the store whose sname equals bas635. With no stores, a message is shown, this form closes,
    ''' stor becomes 1 and a new Form62 opens. With bas635 empty, the last row (highest sdef) is
    ''' selected and its names go to selp1 and storese.
    ''' </summary>
    Public Sub lode_comb2()

        Try

            ComboBox2.Items.Clear()

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Dim Form29 As New Form62

                Me.Close()

                stor = 1
                Form29.Show()
                Exit Sub

            End If

            For i = 0 To kk2

                data_row2 = data_set2.Tables(0).Rows(i)

                ComboBox2.Items.Add(data_row2("sname"))

                If data_row2("sname") = bas635 Then
                    storese = data_row2("sname1")
                End If
            Next i

            If bas635 = "" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                selp1 = data_row2("sname")
                storese = data_row2("sname1")
                ComboBox2.Text = selp1
            Else
                ComboBox2.Text = bas635
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1251")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Panel3 and GroupBox22 centred. For example, a form 800 wide and a panel 300 wide give
    ''' x = 400 - 150 = 250. The Double results are converted to Integer for Point.
    ''' </summary>
    Private Sub Form103_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

            Panel3.Location = New Point((Me.Width / 2) - (Panel3.Width / 2), (Me.Height / 2) - (Panel3.Height / 2))
            GroupBox22.Location = New Point((Me.Width / 2) - (GroupBox22.Width / 2), (Me.Height / 2) - (GroupBox22.Height / 2))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form217_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Process5_Exited(sender, e)

    End Sub

    ''' <summary>
    ''' Inserts a blank row below the current one, then recolours and renumbers all rows so the
    ''' numbering stays consecutive.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        coloring_rows_DataGridView(DataGridView1)

        AutoNumberDataGridRows(DataGridView1)

    End Sub

    ''' <summary>
    ''' Inserts at the current index, so the new row lands above the current one.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        coloring_rows_DataGridView(DataGridView1)

        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Does nothing when there is no current row or when the current row is the uncommitted new
    ''' row.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Opens Form35 for the item last recorded in i_kode. This happens only when umatmovs is not 0
    ''' and exactly one treetable1 row has that code as mnumber, trem10 or trem11.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try


            Dim Form12 As New Form35

            If umatmovs = 0 Then
            Else

                Dim strsql11 As String

                strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
                data_adapter3 = New SqlDataAdapter(strsql11, CSUD)
                ' A Nothing i_kode is sent as an empty string, so the parameter always carries a
                ' value.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 = "0" Then

                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Fields are filled after Show, so Form35's Load has already run when they are
                    ' set. Both dates take this form's date, giving a one-day range, and then
                    ' ToolStripButton1 is clicked with those values in place.
                    Form12.Show()

                    Form12.Label26.Text = data_row3("mnumber")
                    Form12.Label25.Text = data_row3("mname")
                    Form12.TextBox2.Text = ComboBox2.Text

                    Form12.DateTimePicker1.Value = DateTimePicker1.Value
                    Form12.DateTimePicker2.Value = DateTimePicker1.Value
                    Form12.ToolStripButton1.PerformClick()


                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")

        End Try
    End Sub

    ''' <summary>
    ''' Stores the clicked row's Column1 code and Column2 name in i_kode and i_name and shows them
    ''' as menu captions. Empty cells throw, and the error is ignored.
    ''' </summary>
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try

            Dim r As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString()
            i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString()
            ToolStripMenuItem1.Text = i_kode
            ToolStripMenuItem19.Text = i_name
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every row repaint but always reads the current row, so the captions and i_kode
    ''' follow the current row even after keyboard moves.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try

            Dim r As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(r).Cells("Column1").Value.ToString()
            i_name = DataGridView1.Rows(r).Cells("Column2").Value.ToString()
            ToolStripMenuItem1.Text = i_kode
            ToolStripMenuItem19.Text = i_name
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes a price only when the edited cell is in column 11. Column7 receives def_pri for
    ''' the row's Column4 unit on DateTimePicker1's date, and then ref() is called. When doo_217 is
    ''' 2 the handler does nothing.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        Try

            If doo_217 = 2 Then Exit Sub
            If DataGridView1.Rows.Count < -1 Then
                Exit Sub
            End If

            ' Column and row come from the current cell, not from e. With no current cell the
            ' change is ignored.
            Try
                x = DataGridView1.CurrentCell.ColumnIndex
                y = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try

            Dim unite, dates As String

            ' i_kode must be set before def_pri runs, because def_pri reads it instead of a
            ' parameter. A missing code, name or unit ends the handler.
            Try

                i_kode = DataGridView1.Rows(y).Cells("Column1").Value.ToString()
                i_name = DataGridView1.Rows(y).Cells("Column2").Value
                unite = DataGridView1.Rows(y).Cells("Column4").Value.ToString()
            Catch ex As Exception
                Exit Sub
            End Try


            If x = 11 Then
                dates = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                DataGridView1.Rows(y).Cells("Column7").Value = def_pri(unite, dates)
                ref()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5571")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the price of item i_kode in unit i_unite as of i_date. It returns Nothing unless
    ''' exactly one treetable1 row matches. The item's mcom, passed through Modify_table three
    ''' times, names the table that holds its price history.
    ''' </summary>
    Function def_pri(i_unite As String, i_date As String)

        Try


            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1

            If kk11 = 0 Then

                data_row11 = data_set11.Tables(0).Rows(kk11)

                Dim unite1 As String = data_row11("unite1")
                Dim unite2 As String = data_row11("unite2")
                Dim unite3 As String = data_row11("unite3")

                Dim sub1 As Decimal = data_row11("sub1")
                Dim sub2 As Decimal = data_row11("sub2")
                name2 = data_row11("mcom")

                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                Dim med1 As Decimal
                ' Takes the newest history row on or before the date; rows sharing a date are
                ' ordered by orderz, highest first. With no such row the base price is 0.
                strSQL3 = "select top 1 * from " & name2 & " where bdate <= '" & i_date & "' order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then

                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    med1 = CDbl(data_row3("mmed"))
                Else
                    med1 = 0
                End If

                ' Scales the base price by the unit. For example, mmed 2.5 with i_unite equal to
                ' unite2 and sub1 of 12 gives 30. unite3 uses sub2, and a unit matching none of
                ' the three is left unscaled.
                If unite1 = i_unite Then
                    med1 = med1 * 1

                ElseIf unite2 = i_unite Then
                    med1 = med1 * sub1

                ElseIf unite3 = i_unite Then
                    med1 = med1 * sub2
                End If

                ' Rounds the price by formatting it with the countn format string and parsing it
                ' back.
                med1 = CDbl(med1.ToString(countn))

                Return med1
            End If

            ' Zero or several matching items give Nothing, and after an error the function also
            ' returns its default of Nothing.
            Return Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5570")
        End Try
    End Function

    ''' <summary>
    ''' Fills ToolStripComboBox2 with taa01 and ToolStripComboBox4 with taa02 from every drarador026
    ''' row. When bas634 is set, both combos show it and its paired taa02. If no row's taa01 equals
    ''' bas634, no is still Nothing when it is assigned.
    ''' </summary>
    Sub ToolStripCombo2()

        Try
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()


            query13 = "select * from drarador026 "

            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            Dim y As Integer = kk13
            Dim no As String
            ' Both combos are filled from the same row in step, so index i refers to one drarador026
            ' row in each.
            For i As Integer = 0 To y
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))

                If data_row13("taa01") = bas634 Then
                    no = data_row13("taa02")
                End If
            Next i
            If bas634 <> "" Then

                ToolStripComboBox2.Text = bas634
                ToolStripComboBox4.Text = no

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4311")
        End Try
    End Sub

End Class
