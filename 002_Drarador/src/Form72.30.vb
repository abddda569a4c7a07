' Partial Form72 handlers copy control state into shared variables as the user edits, so the
' values are already current whenever other code reads them. Checkboxes store the strings "1" or
' "0", radio groups store small string codes, and text boxes and combos store their trimmed or
' displayed text. TextBox252 and ListBox34 together act as an account picker over treetable:
' typing suggests matches, leaving the box checks the name or offers to create it through Form102,
' and Enter, Esc and double-click move the choice between the list and the box. Two printer names
' are chosen through the shared PrintDialog1 and held in labels.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each checkbox handler in this file follows this pattern. The ElseIf covers the only other
    ''' Boolean value, so every toggle overwrites its variable with "1" or "0" and never leaves it
    ''' stale.
    ''' </summary>
    Private Sub CheckBox105_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox105.CheckedChanged
        If (CheckBox105.Checked = True) Then
            bas775 = "1"
        ElseIf (CheckBox105.Checked = False) Then
            bas775 = "0"
        End If
    End Sub

    Private Sub CheckBox190_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox190.CheckedChanged
        If (CheckBox190.Checked = True) Then
            bas776 = "1"
        ElseIf (CheckBox190.Checked = False) Then
            bas776 = "0"
        End If
    End Sub

    Private Sub CheckBox98_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox98.CheckedChanged
        If (CheckBox98.Checked = True) Then
            bas777 = "1"
        ElseIf (CheckBox98.Checked = False) Then
            bas777 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen taa01 in bas681 and looks up its taa02 in drarador026 for bas682.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        Try
            bas681 = ComboBox13.Text.Trim

            strSQL3 = "select * from drarador026 where taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", bas681)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            ' kk3 is the last row index, so one matching row gives 0 and no rows give -1.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Treating kk3 as a number, False compares as 0, so this branch runs only when exactly
            ' one drarador026 row has this taa01. That single row is then read at index kk3.
            If kk3 = False Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                bas682 = data_row3("taa02")
            Else
                ' When there are no rows, or more than one, bas682 takes the code itself. For
                ' example, picking "A1" with no drarador026 entry leaves both bas681 and bas682 as
                ' "A1".
                bas682 = bas681

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5076")
        End Try

    End Sub

    Private Sub CheckBox224214_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox214.CheckedChanged
        If (CheckBox214.Checked = True) Then
            rsnumshow = "1"
        ElseIf (CheckBox214.Checked = False) Then
            rsnumshow = "0"
        End If
    End Sub

    ''' <summary>
    ''' These text handlers run on every keystroke, so each variable always holds the box's current
    ''' trimmed text, including "" once the box is emptied.
    ''' </summary>
    Private Sub TextBox225_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox225.TextChanged
        bas669 = TextBox225.Text.Trim
    End Sub

    Private Sub TextBox224_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox224.TextChanged
        bas671 = TextBox224.Text.Trim
    End Sub

    Private Sub TextBox223_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox223.TextChanged
        bas673 = TextBox223.Text.Trim
    End Sub

    Private Sub TextBox222_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox222.TextChanged
        bas675 = TextBox222.Text.Trim
    End Sub

    Private Sub TextBox186_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox186.TextChanged
        m_sdis_r = TextBox186.Text.Trim
    End Sub

    Private Sub TextBox191_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox191.TextChanged
        m_tran_rs = TextBox191.Text.Trim
    End Sub

    Private Sub TextBox196_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox196.TextChanged
        rs_not = TextBox196.Text.Trim
    End Sub

    Private Sub TextBox195_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox195.TextChanged
        f_not = TextBox195.Text.Trim
    End Sub

    ''' <summary>
    ''' All three radio handlers hold the same body and read the whole group rather than the sender.
    ''' Whichever handler fires as the selection moves, sdshow ends up matching the button that is
    ''' checked at that moment.
    ''' </summary>
    Private Sub RadioButton86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton86.CheckedChanged
        If RadioButton86.Checked = True Then
            sdshow = "1"
            ' Writing "0" here raises TextBox197_TextChanged, which sets sushow to 0. After mode 1
            ' or 3 has been chosen, a later switch to mode 2 therefore shows 0 rather than an
            ' earlier number.
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        ElseIf RadioButton89.Checked = True Then
            sdshow = "2"
            ' Mode 2 is the only mode where TextBox197 is editable, and it is refilled from
            ' sushow, the last value parsed from the box.
            TextBox197.Text = sushow
            TextBox197.Enabled = True
        ElseIf RadioButton20.Checked = True Then
            sdshow = "3"
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        End If
    End Sub

    Private Sub RadioButton89_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton89.CheckedChanged
        If RadioButton86.Checked = True Then
            sdshow = "1"
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        ElseIf RadioButton89.Checked = True Then
            sdshow = "2"
            TextBox197.Text = sushow
            TextBox197.Enabled = True
        ElseIf RadioButton20.Checked = True Then
            sdshow = "3"
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        End If
    End Sub

    Private Sub RadioButton20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.CheckedChanged
        If RadioButton86.Checked = True Then
            sdshow = "1"
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        ElseIf RadioButton89.Checked = True Then
            sdshow = "2"
            TextBox197.Text = sushow
            TextBox197.Enabled = True
        ElseIf RadioButton20.Checked = True Then
            sdshow = "3"
            TextBox197.Text = "0"
            TextBox197.Enabled = False
        End If
    End Sub

    Private Sub TextBox197_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox197.TextChanged
        ' Val reads only the leading number. "12abc" gives 12, while "abc" or an empty box gives
        ' 0.
        sushow = Val(Me.TextBox197.Text.Trim)
    End Sub

    ''' <summary>
    ''' Besides the flag, the checkbox shows or hides Label241 and ComboBox60, so the combo is
    ''' visible only while bas16 is "1".
    ''' </summary>
    Private Sub CheckBox48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox48.CheckedChanged
        If CheckBox48.Checked = True Then
            bas16 = "1"
            Label241.Visible = True
            ComboBox60.Visible = True
        ElseIf CheckBox48.Checked = False Then
            bas16 = "0"
            Label241.Visible = False
            ComboBox60.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The combo handlers store the displayed Text, not the index, and only on a selection change.
    ''' Typing into an editable combo without picking an item leaves the variable unchanged.
    ''' </summary>
    Private Sub ComboBox54_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox54.SelectedIndexChanged
        reselbox = ComboBox54.Text
    End Sub

    Private Sub ComboBox59_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox59.SelectedIndexChanged
        bas414 = ComboBox59.Text
    End Sub

    Private Sub CheckBox51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox51.CheckedChanged
        If (CheckBox51.Checked = True) Then
            bas417 = "1"
        ElseIf (CheckBox51.Checked = False) Then
            bas417 = "0"
        End If
    End Sub

    Private Sub CheckBox233_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox233.CheckedChanged
        If (CheckBox233.Checked = True) Then
            bas577 = "1"
        ElseIf (CheckBox233.Checked = False) Then
            bas577 = "0"
        End If
    End Sub

    Private Sub CheckBox68_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox68.CheckedChanged
        If (CheckBox68.Checked = True) Then
            bas164 = "1"
        ElseIf (CheckBox68.Checked = False) Then
            bas164 = "0"
        End If
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox14.SelectedIndexChanged
        bas563 = ComboBox14.Text
    End Sub

    Private Sub ComboBox52_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox52.SelectedIndexChanged
        bas739 = ComboBox52.Text
    End Sub

    Private Sub CheckBox225_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox225.CheckedChanged
        If (CheckBox225.Checked = True) Then
            bas567 = "1"
        ElseIf (CheckBox225.Checked = False) Then
            bas567 = "0"
        End If
    End Sub

    Private Sub CheckBox264_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox264.CheckedChanged
        If (CheckBox264.Checked = True) Then
            bas190 = "1"
        ElseIf (CheckBox264.Checked = False) Then
            bas190 = "0"
        End If
    End Sub

    Private Sub TextBox198_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox198.TextChanged
        ' An empty box stores "0". A box holding only spaces matches neither test, because its
        ' trimmed text is "" but its raw text is not, so bas568 keeps its previous value.
        If TextBox198.Text.Trim <> "" Then
            bas568 = TextBox198.Text.Trim
        ElseIf TextBox198.Text = "" Then
            bas568 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The three buttons map to the codes "0", "1" and "2" in bas574, and each handler recomputes
    ''' the code from the whole group.
    ''' </summary>
    Private Sub RadioButton90_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton90.CheckedChanged
        If RadioButton90.Checked() = True Then
            bas574 = "0"
        ElseIf RadioButton91.Checked() = True Then
            bas574 = "1"
        ElseIf RadioButton99.Checked() = True Then
            bas574 = "2"
        End If
    End Sub

    Private Sub RadioButton91_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton91.CheckedChanged
        If RadioButton90.Checked() = True Then
            bas574 = "0"
        ElseIf RadioButton91.Checked() = True Then
            bas574 = "1"
        ElseIf RadioButton99.Checked() = True Then
            bas574 = "2"
        End If
    End Sub

    Private Sub RadioButton99_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton99.CheckedChanged
        If RadioButton90.Checked() = True Then
            bas574 = "0"
        ElseIf RadioButton91.Checked() = True Then
            bas574 = "1"
        ElseIf RadioButton99.Checked() = True Then
            bas574 = "2"
        End If
    End Sub

    ''' <summary>
    ''' Clearing the label also clears bas575, through Label242_TextChanged.
    ''' </summary>
    Private Sub Label243_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label243.Click
        Label242.Text = ""
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Cancelling the dialog leaves the label, and so bas575, as they were.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Label242.Text = PrintDialog1.PrinterSettings.PrinterName
        End If
    End Sub

    ''' <summary>
    ''' bas575 follows whatever Label242 shows, whether that text came from the dialog or from
    ''' clearing the label.
    ''' </summary>
    Private Sub Label242_TextChanged(sender As Object, e As EventArgs) Handles Label242.TextChanged
        bas575 = Label242.Text
    End Sub

    Private Sub CheckBox232_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox232.CheckedChanged
        If (CheckBox232.Checked = True) Then
            bas576 = "1"
        ElseIf (CheckBox232.Checked = False) Then
            bas576 = "0"
        End If
    End Sub

    Private Sub Label246_Click(sender As Object, e As EventArgs) Handles Label246.Click
        Label244.Text = ""
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' The same PrintDialog1 serves both printer buttons. This one writes the chosen name to
        ' Label244 instead of Label242.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Label244.Text = PrintDialog1.PrinterSettings.PrinterName
        End If
    End Sub

    Private Sub RadioButton101_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton101.CheckedChanged
        ' Checking RadioButton101 sets bas582 to "". Otherwise bas582 becomes "1" only while
        ' CheckBox101 is unchecked, and is left unchanged when it is checked.
        If RadioButton101.Checked = True Then
            bas582 = ""
        ElseIf CheckBox101.Checked = False Then
            bas582 = "1"
        End If
    End Sub

    Private Sub RadioButton100_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton100.CheckedChanged
        ' Checking RadioButton100 sets bas582 to "1". Otherwise it is set to "" only while
        ' CheckBox100 is unchecked.
        If RadioButton100.Checked = True Then
            bas582 = "1"
        ElseIf CheckBox100.Checked = False Then
            bas582 = ""
        End If
    End Sub

    Private Sub CheckBox234_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox234.CheckedChanged
        If (CheckBox234.Checked = True) Then
            bas583 = "1"
        ElseIf (CheckBox234.Checked = False) Then
            bas583 = "0"
        End If
    End Sub

    Private Sub RadioButton104_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton104.CheckedChanged
        ' The codes are "" for RadioButton104, "1" for RadioButton103 and "2" for RadioButton102.
        If RadioButton104.Checked = True Then
            bas585 = ""
        ElseIf RadioButton103.Checked = True Then
            bas585 = "1"
        ElseIf RadioButton102.Checked = True Then
            bas585 = "2"
        End If
    End Sub

    Private Sub RadioButton103_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton103.CheckedChanged
        If RadioButton104.Checked = True Then
            bas585 = ""
        ElseIf RadioButton103.Checked = True Then
            bas585 = "1"
        ElseIf RadioButton102.Checked = True Then
            bas585 = "2"
        End If
    End Sub

    Private Sub RadioButton102_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton102.CheckedChanged
        If RadioButton104.Checked = True Then
            bas585 = ""
        ElseIf RadioButton103.Checked = True Then
            bas585 = "1"
        ElseIf RadioButton102.Checked = True Then
            bas585 = "2"
        End If
    End Sub

    Private Sub Form72_ContextMenuChanged(sender As Object, e As EventArgs) Handles MyBase.ContextMenuChanged

    End Sub


    ''' <summary>
    ''' Builds live suggestions in ListBox34 while the user types an account name. It tries an exact
    ''' match first and falls back to a substring search.
    ''' </summary>
    Private Sub TextBox252_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox252.TextChanged
        Try

            ' A blank box returns before the list is cleared, so earlier suggestions stay in
            ' ListBox34 with their current visibility.
            If Me.TextBox252.Text.Trim = "" Then Exit Sub


            ListBox34.Items.Clear()
            Dim strtmp As String = TextBox252.Text.Trim

            ' One or two characters hide the list without touching the database, so a search
            ' starts from the third character.
            If strtmp.Length < 3 Then
                ListBox34.Visible = False
                Exit Sub
            End If

            ' Rows whose cchek is '2' are left out of every lookup in this handler, and results
            ' come back sorted by aname.
            strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' order by aname asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtmp)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' kk2 is the last row index, and the string "0" is compared as the number 0. This
            ' branch therefore means exactly one exact match, and the list is hidden because
            ' nothing needs choosing.
            If kk2 = "0" Then

                data_row2 = data_set2.Tables(0).Rows.Item(kk2)

                ListBox34.Visible = False

            Else
                ' No exact match, or several, falls back to a substring search. The typed text
                ' goes in as a parameter, but any % or _ it contains still acts as a LIKE
                ' wildcard.
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' order by aname asc"

                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtmp)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' With no substring match the list is hidden, and focus and the caret return to
                ' the end of the box so typing can go on.
                If kk2 < 0 Then

                    ListBox34.Visible = False
                    TextBox252.Focus()
                    TextBox252.SelectionStart = TextBox252.Text.Length
                    Exit Sub
                ElseIf kk2 = "0" Then

                    data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                    ListBox34.Items.Add(data_row2("acom"))

                    ListBox34.Visible = True
                    ListBox34.BringToFront()

                ElseIf kk2 > "0" Then

                    ' The loop counter is the form-level field i, not a local variable, so any
                    ' other code using i sees it change.
                    For Me.i = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows.Item(i)
                        ListBox34.Items.Add(data_row2("acom"))
                    Next
                    ListBox34.Visible = True
                    ListBox34.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5445")
        End Try

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the account box and does one of three things. An exact unique name is
    ''' accepted, an unknown name leads to creating the account, and substring matches are offered
    ''' in the list.
    ''' </summary>
    Private Sub TextBox252_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox252.Leave
        Try


            If Me.TextBox252.Text.Trim = "" Then Exit Sub
            Dim strtmp As String = TextBox252.Text.Trim


            ListBox34.Items.Clear()


            strSQL1 = "select * from treetable where acom = @acom and cchek <> '2' order by aname asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtmp)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' A single exact match rewrites the box with the stored acom. This raises
            ' TextBox252_TextChanged, which repeats the search with that name.
            If kk2 = "0" Then

                data_row2 = data_set2.Tables(0).Rows.Item(kk2)
                Me.TextBox252.Text = data_row2("acom")
                ListBox34.Visible = False

            Else
                strSQL1 = "select * from treetable where acom like '%' + @acom + '%' and cchek <> '2' order by aname asc"

                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", strtmp)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1


                If kk2 < 0 Then
                    ListBox34.Visible = False
                    ' The prompt says the entered account name does not exist and asks whether to
                    ' create it. Yes opens the creation form, and No clears the box.
                    If MessageBox.Show("اسم الحساب الذي قمت بادخاله غير موجود هل تريد إنشاء هذا الحساب ؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                        ' The trimmed name is saved in new_name10 before the box is cleared.
                        ' Form102 opens modally, so this handler waits until that form closes.
                        new_name10 = Me.TextBox252.Text.Trim
                        Me.TextBox252.Text = ""
                        Form102.ShowDialog()

                    Else
                        ' Declining clears the box. The clear raises TextChanged, which returns at
                        ' once on blank text, and focus goes back to the box for a new entry.
                        Me.TextBox252.Text = ""
                        Me.TextBox252.Focus()
                        Exit Sub


                    End If

                ElseIf kk2 >= 0 Then

                    ' Every substring match is listed. Moving focus to the list then raises
                    ' ListBox34_Enter, which preselects the first item.
                    For i As Integer = "0" To kk2
                        data_row2 = data_set2.Tables(0).Rows.Item(i)
                        ListBox34.Items.Add(data_row2("acom"))
                    Next

                    ListBox34.Visible = True
                    ListBox34.BringToFront()
                    ListBox34.Focus()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5446")
        End Try

    End Sub

    Private Sub TextBox252_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox252.KeyPress
        ' Esc hides the suggestions, empties the box and keeps focus there.
        If e.KeyChar = Chr(27) = True Then
            ListBox34.Visible = False
            TextBox252.Text = ""
            TextBox252.Select()
            TextBox252.Focus()


        End If
        ' Enter moves focus into the list only when it has items. That focus change also raises
        ' TextBox252_Leave, which reruns the lookup.
        If e.KeyChar = Chr(13) Then
            If ListBox34.Items.Count > 0 Then
                ListBox34.Select()
                ListBox34.Focus()
            Else

                TextBox252.Select()
                TextBox252.Focus()
            End If
        End If

    End Sub

    Private Sub ListBox34_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox34.Enter
        ' Preselecting the first item ensures Enter in the list always has a selection to copy.
        If ListBox34.Items.Count >= 1 Then
            ListBox34.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox34.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter reuses the double-click handler, so both ways of picking copy the item into
            ' the box.
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) = True Then
            ListBox34.Visible = False
        End If

    End Sub


    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox34.DoubleClick
        Try
            Dim HH As String = ListBox34.SelectedItem
            ' The assignment runs TextBox252_TextChanged straight away, and that handler may show
            ' the list again with substring matches. Hiding it on the next line therefore has to
            ' come after this assignment.
            Me.TextBox252.Text = HH
            ListBox34.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5447")
        End Try

    End Sub


    Private Sub ListBox34_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox34.Leave

        Try
            Dim sss As String

            ' HH is the last index, so "0" means exactly one item. In that case that item is taken
            ' whether or not it is selected, and otherwise the current selection is taken.
            Dim HH As Integer = Me.ListBox34.Items.Count - 1
            If HH = "0" Then

                sss = ListBox34.Items.Item("0")
            Else

                sss = Me.ListBox34.SelectedItem
            End If
            ListBox34.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5448")
        End Try

    End Sub

    ''' <summary>
    ''' Clicking Label290 fills the list with every account whose cchek is not 2, sorted by aname,
    ''' whatever is typed in the box.
    ''' </summary>
    Private Sub Label290_Click(sender As Object, e As EventArgs) Handles Label290.Click
        Try

            Dim data_set As New DataSet

            ListBox34.Items.Clear()
            Dim tmpnewname As String = Me.TextBox252.Text.Trim

            ListBox34.Visible = True
            ListBox34.BringToFront()
            Dim str12 As String = "select * from treetable where cchek <> 2 order by aname asc"


            Dim data_adapter = New SqlDataAdapter(str12, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            For i As Integer = "0" To data_set.Tables(0).Rows.Count - 1
                Dim data_row = data_set.Tables(0).Rows.Item(i)

                ListBox34.Items.Add(data_row("acom"))


            Next
            ' Focusing the list raises ListBox34_Enter, so the first account is preselected and
            ' Enter copies it into TextBox252.
            ListBox34.Focus()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5444")
        End Try

    End Sub

End Class
