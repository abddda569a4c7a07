' Event handlers for a form that picks an account by typing into TextBox2, fills a line-item grid,
' and prices each line from dated records. Typing three or more characters searches treetable by
' acom, first for an exact match and then for a substring, and offers the hits in ListBox2.
' Choosing from the list writes back into TextBox2 with the shared ado flag set to "1", which
' makes the next TextChanged skip its search. Clicking or repainting DataGridView1 stores the
' current row's code and name in the shared i_kode and i_name, which def_pri and the item-movement
' menu then read, so those must be set before either runs. Store names from stores1 fill ComboBox2
' and are copied into the grid rows.
Imports System.Data.SqlClient
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only while ado is "0", so a programmatic write made with ado "1" skips the search. kk2
    ''' is the row count minus one, and comparing it with "0" converts the string to a number, so
    ''' kk2 = "0" means exactly one row.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try
            If ado = "0" Then
                If TextBox2.Text.Trim = "" Then
                    Exit Sub
                End If
                ListBox2.Items.Clear()
                dd = TextBox2.Text.Trim
                ' Fewer than three characters hides the list without querying: "ab" shows nothing,
                ' while "abc" searches.
                If dd.Length < 3 Then
                    ListBox2.Visible = False
                    Exit Sub
                End If
                strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' An exact single match needs no suggestions, so the list is hidden. Zero or
                ' several exact matches fall through to the substring search.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Visible = False
                    Exit Sub
                End If

                ' The pattern is built in SQL around the bound parameter, so "abc" matches any
                ' acom containing abc. Rows with cchek '2' are excluded in both queries.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                    TextBox2.Focus()
                    TextBox2.SelectionStart = TextBox2.Text.Length
                    ' With no substring hit, the list hides, the caret goes to the end of the
                    ' text, and acount_exist is set to "1".
                    acount_exist = "1"

                ElseIf kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox2.Items.Add(data_row2("acom"))
                    ListBox2.Visible = True
                    ListBox2.BringToFront()

                ElseIf kk2 > 0 Then
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
            ' Also reached when ado was "1", which clears the flag, so one programmatic write
            ' suppresses exactly one search.
            ado = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5442")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the text again when the box is left. An exact single match is replaced by the stored
    ''' acom value, and text with no substring hit brings a Yes/No prompt. Any other hits are
    ''' listed, and the focus moves into ListBox2 so a choice is made there.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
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
                ' Writing the stored value raises TextChanged, which finds the same single exact
                ' match and keeps the list hidden.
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
                    Dim result13 As DialogResult
                    result13 = MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo)
                    ' Yes keeps the trimmed text in new_name10 and shows Form102 modally; No just
                    ' clears the box. Clearing raises TextChanged, which returns at once on empty
                    ' text.
                    If result13 = DialogResult.Yes Then
                        new_name10 = TextBox2.Text.Trim
                        TextBox2.Text = ""
                        Form102.ShowDialog()
                    Else
                        TextBox2.Text = ""
                        TextBox2.Focus()
                    End If
                    Exit Sub
                ElseIf kk2 >= 0 Then
                    For i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2("acom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5443")
        End Try
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Esc (character 27) hides the list and clears the text. Enter (13) moves the focus into
        ' the list when it has items, and ListBox2_Enter then preselects the first one.
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Text = ""
            TextBox2.Select()
            TextBox2.Focus()
        End If
        If e.KeyChar = Chr(13) Then
            If ListBox2.Items.Count > 0 Then
                ListBox2.Select()
                ListBox2.Focus()
            Else
                TextBox2.Select()
                TextBox2.Focus()
            End If

        End If
    End Sub

    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        ' Preselecting the first item lets Enter, or simply leaving the list, take it without a
        ' click.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
        End If

    End Sub

    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter behaves like a double-click and takes the selected item.
            ListBox2_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then
            ' The list is emptied first, so its Leave takes no suggestion.
            ListBox2.Items.Clear()
            ListBox2.Visible = False
            ' Moving the focus to TextBox7 raises ListBox2_Leave, which finds the list already
            ' empty.
            TextBox7.Focus()
            TextBox7.SelectAll()
        End If
    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try
            ' Set before writing TextBox2, so the TextChanged it raises skips the search and then
            ' resets the flag.
            ado = "1"
            Dim selacount As String
            selacount = ListBox2.SelectedItem
            TextBox2.Text = selacount
            ListBox2.Visible = False
            ' Moving the focus away raises ListBox2_Leave, which writes the same selected item
            ' again.
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4912")
        End Try
    End Sub

    Private Sub ListBox2_Leave(sender As Object, e As EventArgs) Handles ListBox2.Leave
        Try
            Dim selacount As String
            ' Leaving the list counts as a choice, so writing it into TextBox2 skips the search.
            ado = "1"
            ' With exactly one item, that item is taken even if it is not selected; otherwise the
            ' selection is used. With nothing selected or an empty list, TextBox2 is left as it
            ' is.
            If ListBox2.Items.Count - 1 = "0" Then
                selacount = ListBox2.Items.Item(0)
            Else
                selacount = ListBox2.SelectedItem
            End If
            If selacount IsNot Nothing Then TextBox2.Text = selacount
            ' TextChanged does not fire when the text is unchanged or not written, so the flag is
            ' cleared here instead of relying on that handler.
            ado = "0"
            ListBox2.Visible = False
            TextBox7.Select()
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4913")
        End Try
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            ' lap_datagridveiw1 runs first, then rows 0 through cr11 get the chosen store name in
            ' Column11.
            lap_datagridveiw1()
            For i = "0" To cr11
                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                ' The query depends only on the combo text and not on the row, so each row
                ' receives the same sname1, taken from the last matching row in sdef order. With
                ' no match, Column18 keeps its old value.
                strSQL2 = "select * from stores1 where sname = @sname order by sdef asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", ComboBox2.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    DataGridView1.Rows(i).Cells("Column18").Value = data_row2("sname1")
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5110")
        End Try
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        ' Inserts an empty row just below the current one, then recolours and renumbers all rows.
        ' ToolStripMenuItem13 inserts above the current row instead.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

    End Sub

    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' The grid's uncommitted new row cannot be removed, so it is skipped, as is the case with
        ' no current row.
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        Try
            Dim new_form As New Form35
            ' Nothing happens when umatmovs is "0".
            If umatmovs = "0" Then Exit Sub
            ' i_kode, stored by the grid click and paint handlers, may match the item's number or
            ' either of the trem10 and trem11 columns.
            strSQL3 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Only a single matching item opens Form35 with its number and name and presses its
            ' ToolStripButton1. Zero or several matches do nothing.
            If kk3 = "0" Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                new_form.Show()
                new_form.Label26.Text = data_row3("mnumber")
                new_form.Label25.Text = data_row3("mname")
                new_form.ToolStripButton1.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2546")
        End Try
    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            ' Keeps i_kode, i_name and the two menu captions in step with the current row. An
            ' empty cell makes ToString fail, and the error is ignored, so the previous values
            ' stay.
            Dim ii As Integer = DataGridView1.CurrentRow.Index.ToString()
            i_kode = DataGridView1.Rows(ii).Cells("Column1").Value.ToString
            i_name = DataGridView1.Rows(ii).Cells("Column2").Value.ToString
            ToolStripMenuItem1.Text = i_kode
            ToolStripMenuItem19.Text = i_name
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try
            ' Runs for every drawn row but always reads the current row, so moving by keyboard
            ' also refreshes the shared code and name.
            Dim ii As Integer = DataGridView1.CurrentRow.Index.ToString()
            i_kode = DataGridView1.Rows(ii).Cells("Column1").Value.ToString
            i_name = DataGridView1.Rows(ii).Cells("Column2").Value.ToString
            ToolStripMenuItem1.Text = i_kode
            ToolStripMenuItem19.Text = i_name
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim zz As Integer
            ' With no current row, row 0 is used. Its first cell is ticked before Button1_Click
            ' runs.
            Try : zz = DataGridView2.CurrentRow.Index.ToString() : Catch : zz = 0 : End Try
            DataGridView2.Rows(zz).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the price when the cell at column index 11 changes. Leaving early on a missing
    ''' position, code, name or unit keeps incomplete rows from being priced.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            Dim unit As String
            Dim date_d As String
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Try
                x = DataGridView1.CurrentCell.ColumnIndex
                y = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                ' i_kode is written here before def_pri runs, because def_pri reads it instead of
                ' taking the code as an argument.
                i_kode = DataGridView1.Rows(y).Cells("Column1").Value.ToString()
                i_name = DataGridView1.Rows(y).Cells("Column2").Value
                unit = DataGridView1.Rows(y).Cells("Column4").Value.ToString()
            Catch ex As Exception
                Exit Sub
            End Try

            If x = 11 Then
                ' The picker's date is passed to def_pri as text in yyyy/MM/dd form.
                date_d = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                DataGridView1.Rows(y).Cells("Column7").Value = def_pri(unit, date_d)
                ref()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5569")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the price of the item in i_kode for the given unit as of the given date. It needs
    ''' exactly one matching row in treetable1; otherwise, or after an error, it reaches the end
    ''' without Return and yields Nothing.
    ''' </summary>
    Function def_pri(ByVal i_unite As String, i_date As String)
        Try
            strsql11 = "select * from treetable1 where mnumber = @kode or trem10 = @kode or trem11 = @kode"
            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@kode", If(i_kode, ""))
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 = "0" Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                Dim unite1 As String = data_row11("unite1")
                Dim unite2 As String = data_row11("unite2")
                Dim unite3 As String = data_row11("unite3")
                Dim sub1 As Decimal = data_row11("sub1")
                Dim sub2 As Decimal = data_row11("sub2")
                name2 = data_row11("mcom")
                ' The item's mcom value passes three times through Modify_table, and the result is
                ' used as a table name in the next query, where it cannot be a parameter.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' Picks the latest record on or before the date, breaking ties on the same date by
                ' the highest orderz. With no such record, the base price is 0.
                strSQL3 = "select top 1 * from " & name2 & " where bdate <= @bdate order by bdate DESC,orderz DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@bdate", If(i_date, ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    d = data_row3("mmed")
                Else
                    d = 0
                End If

                ' The base mmed is per unite1; unite2 multiplies it by sub1 and unite3 by sub2,
                ' checked in that order, and an unknown unit leaves it unscaled. Example: mmed
                ' 2.5, a unit equal to unite2 and sub1 of 12 give 30.
                If unite1 = i_unite Then
                    d = d * 1
                ElseIf unite2 = i_unite Then
                    d = d * sub1
                ElseIf unite3 = i_unite Then
                    d = d * sub2
                End If
                ' The result is formatted with the countn format string.
                d = d.ToString(countn)
                Return d
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5568")
        End Try
    End Function

    ''' <summary>
    ''' Fills ComboBox2 with every store in sdef order. With no stores, it shows a notice, closes
    ''' this form, sets stor to 1 and opens Form62.
    ''' </summary>
    Sub lode_comb2()
        Try
            ComboBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim f62 = New Form62
                Me.Close()
                stor = 1
                f62.Show()
            Else
                For i = "0" To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ComboBox2.Items.Add(data_row2("sname"))
                Next
                ' The default is the last store in sdef order unless bas551 is not empty; selp1
                ' keeps that last name either way.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                selp1 = data_row2("sname")
                If bas551 = "" Then
                    ComboBox2.Text = selp1
                Else
                    ComboBox2.Text = bas551
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1251")
        End Try
    End Sub

    Private Sub Form103_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ' Centres the three overlays on the form. For example, a form width of 1000 and a
            ' 400-wide panel put the panel's left edge at 300.
            Panel3.Location = New Point(Me.Width / 2 - Panel3.Width / 2, Me.Height / 2 - Panel3.Height / 2)
            GroupBox22.Location = New Point(Me.Width / 2 - GroupBox22.Width / 2, Me.Height / 2 - GroupBox22.Height / 2)
            GroupBox23.Location = New Point(Me.Width / 2 - GroupBox23.Width / 2, Me.Height / 2 - GroupBox23.Height / 2)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Lists every account not marked cchek 2, without filtering on the typed text. It then focuses
    ''' the list, so ListBox2_Enter preselects the first entry.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            Dim data_r24 As DataRow
            Dim data_ss24 As New DataSet
            Dim query4 As String
            ListBox2.Items.Clear()
            TextBox2.Text.Trim()
            ListBox2.Visible = True
            ListBox2.BringToFront()
            query4 = "select * from treetable where cchek <> 2 order by aname asc"
            Dim da_adapter24 = New SqlDataAdapter(query4, CSUD)
            data_ss24 = New DataSet
            da_adapter24.Fill(data_ss24)
            For i = 0 To data_ss24.Tables(0).Rows.Count - 1
                data_r24 = data_ss24.Tables(0).Rows(i)
                ListBox2.Items.Add(data_r24("acom"))
            Next
            ListBox2.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5441")
        End Try
    End Sub

    Private Sub Form177_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form setup is delegated to Process5_Exited.
        Call Process5_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Fills two combos side by side from drarador026, taa01 into ToolStripComboBox2 and taa02 into
    ''' ToolStripComboBox4, so equal indexes come from the same row.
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
            For i = "0" To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))
                ' When a taa01 equals bas550, its taa02 goes to selp1, and the last such row wins.
                ' Both combos are set only when bas550 is not empty.
                If data_row13("taa01") = bas550 Then selp1 = data_row13("taa02")
            Next
            If bas550 = "" Then
            Else
                ToolStripComboBox2.Text = bas550
                ToolStripComboBox4.Text = selp1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4311")
        End Try
    End Sub


End Class
