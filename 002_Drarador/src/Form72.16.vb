' Runs type-ahead pickers over the database table treetable: each text box searches the acom
' column and lists matching acom values in a paired list box, and each label click fills its list
' with every eligible row when its box is blank. Typing raises TextChanged, which only suggests,
' and only while the shared flag nfff is "0". Leaving a box, or pressing Enter (which calls the
' Leave handler directly), commits the entry when exactly one row matches: the full acom is
' written back into the box and into a shared field (m_sel, bas410, bas249 or bas163). Rows are
' filtered by aend and cchek, and results are ordered by aname. The label handlers reuse the
' shared query1, data_adapter1, data_set1, k and l, and every search handler may overwrite the
' shared data_row, so none of these keep their values from one call to the next.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With text already in TextBox19, this reruns that box's TextChanged handler so the list
    ''' follows the typed filter. With a blank box, it lists every row with aend '3' and cchek '0'
    ''' instead.
    ''' </summary>
    Private Sub Label61_Click(sender As Object, e As EventArgs) Handles Label61.Click
        If TextBox19.Text.Trim() <> "" Then
            TextBox19_TextChanged(sender, e)
        Else
            ListBox25.Items.Clear()

            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"

            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)
            ' k is the last row index, so an empty result gives -1 and the loop below never runs;
            ' the list then stays empty and its Visible state is left as it was.
            k = data_set1.Tables(0).Rows.Count - 1

            ListBox25.Items.Clear()

            ' The string "0" is converted to the loop counter's type. Visible and BringToFront sit
            ' inside the loop, so they only take effect when at least one row came back.
            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)

                ListBox25.Items.Add(data_row("acom"))
                ListBox25.Visible = True
                ListBox25.BringToFront()
            Next
        End If
        ' Both branches end here: focus returns to the box with the caret at the end and nothing
        ' selected, so the user can keep typing right after clicking the label.
        TextBox19.Focus()
        TextBox19.SelectionStart = TextBox19.Text.Length
        TextBox19.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' This has the same flow as Label61_Click, for TextBox20 and ListBox24, with the same aend '3'
    ''' / cchek '0' filter.
    ''' </summary>
    Private Sub Label63_Click(sender As Object, e As EventArgs) Handles Label63.Click
        If TextBox20.Text.Trim() <> "" Then
            TextBox20_TextChanged(sender, e)
        Else
            ListBox24.Items.Clear()

            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"

            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1

            ListBox24.Items.Clear()

            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)

                ListBox24.Items.Add(data_row("acom"))
                ListBox24.Visible = True
                ListBox24.BringToFront()
            Next
        End If
        TextBox20.Focus()
        TextBox20.SelectionStart = TextBox20.Text.Length
        TextBox20.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' This has the same flow as Label61_Click, for TextBox18 and ListBox15.
    ''' </summary>
    Private Sub Label33_Click(sender As Object, e As EventArgs) Handles Label33.Click
        If TextBox18.Text.Trim() <> "" Then
            TextBox18_TextChanged(sender, e)
        Else
            ListBox15.Items.Clear()

            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"

            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1

            ListBox15.Items.Clear()

            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)

                ListBox15.Items.Add(data_row("acom"))
                ListBox15.Visible = True
                ListBox15.BringToFront()
            Next
        End If
        TextBox18.Focus()
        TextBox18.SelectionStart = TextBox18.Text.Length
        TextBox18.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' This follows the same pattern for TextBox10 and ListBox14, but it selects a different set of
    ''' rows (see the query below).
    ''' </summary>
    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        If TextBox10.Text.Trim() <> "" Then
            TextBox10_TextChanged(sender, e)
        Else
            ListBox14.Items.Clear()

            ' AND binds tighter than OR, so this reads as aend '1' with cchek '0' or '1'. For
            ' example, a row with aend '1' and cchek '1' is listed here, while the other three
            ' labels would drop it.
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"

            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1

            ListBox14.Items.Clear()

            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)

                ListBox14.Items.Add(data_row("acom"))
                ListBox14.Visible = True
                ListBox14.BringToFront()
            Next
        End If
        TextBox10.Focus()
        TextBox10.SelectionStart = TextBox10.Text.Length
        TextBox10.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Suggests matches as the user types in TextBox106, limited to aend '3' and cchek '0'. Nothing
    ''' happens while nfff holds any value other than "0", so code that sets nfff can change the
    ''' text without a search.
    ''' </summary>
    Private Sub TextBox106_TextChanged(sender As Object, e As EventArgs) Handles TextBox106.TextChanged
        If nfff = "0" Then
            Try
                Dim query As String
                Dim data_adapter As SqlDataAdapter
                Dim data_set As New DataSet
                Dim s_text As String = TextBox106.Text.Trim()
                ' The list is emptied before any query, so old and new matches are never mixed.
                ListBox42.Items.Clear()
                If s_text.Length < 0 Then
                    ListBox42.Visible = False
                    Exit Sub
                End If

                ' An exact lookup runs first. data_set_count is Rows.Count - 1, so 0 means exactly
                ' one row whose acom equals the text (for example after TextBox106_Leave writes a
                ' full acom back); the list is then hidden and no partial search runs. With zero
                ' or several exact rows, the method goes on.
                query = "select * from treetable where acom = @s_text AND aend = '3' AND cchek = '0' order by aname asc"
                data_adapter = New SqlDataAdapter(query, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1
                If data_set_count = 0 Then
                    ListBox42.Visible = False
                    Exit Sub
                Else
                End If

                ' A blank box skips the LIKE search and just hides the list.
                If s_text <> "" Then
                    ' The text is bound as @s_text and wrapped in % on the server, so 'ab' matches
                    ' any acom containing ab. Any % or _ the user types still acts as a LIKE
                    ' wildcard.
                    query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' order by aname asc"
                    data_adapter = New SqlDataAdapter(query, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
                    data_set = New DataSet()
                    data_adapter.Fill(data_set)
                    data_set_count = data_set.Tables(0).Rows.Count - 1

                    ' With no match, focus stays in the box with the caret at the end and the list
                    ' is hidden. One or more matches load their acom values into the list and
                    ' raise it above other controls.
                    If data_set_count < 0 Then
                        TextBox106.Focus()
                        TextBox106.SelectionStart = TextBox106.Text.Length
                        TextBox106.SelectionLength = "0"
                        ListBox42.Visible = False
                    ElseIf data_set_count = "0" Then
                        data_row = data_set.Tables(0).Rows(data_set_count)
                        ListBox42.Items.Add(data_row("acom"))
                        ListBox42.Visible = True
                        ListBox42.BringToFront()
                    ElseIf data_set_count > "0" Then
                        For i = 0 To data_set_count
                            data_row = data_set.Tables(0).Rows(i)
                            ListBox42.Items.Add(data_row("acom"))


                        Next
                        ListBox42.Visible = True
                        ListBox42.BringToFront()
                    End If
                Else
                    ListBox42.Visible = False
                End If

            Catch ex As Exception
                ' A database or conversion error is shown in a message box, and the list keeps
                ' whatever items were added before the failure.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the Leave logic at once, committing or listing matches without moving focus.
    ''' Escape hides the list and clears the box.
    ''' </summary>
    Private Sub TextBox106_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox106.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox106_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox42.Visible = True Then
                ListBox42.Visible = False
            ElseIf ListBox42.Visible = True Then
                ListBox42.Visible = False
            End If
            ' Clearing the text raises TextChanged again, so the suggestion logic runs on a blank
            ' box.
            TextBox106.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses the same suggestion logic as TextBox106, but without the exact-match shortcut and over
    ''' rows with aend '3' or '2' and cchek '0'.
    ''' </summary>
    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        If nfff = "0" Then
            Try
                Dim query As String
                Dim data_adapter As SqlDataAdapter
                Dim data_set As New DataSet
                Dim s_text As String = TextBox11.Text.Trim()
                ListBox17.Items.Clear()

                If s_text <> "" Then
                    ' AND binds tighter than OR, so this is (LIKE and aend '3' and cchek '0') or
                    ' (LIKE and aend '2' and cchek '0'). The one @s_text parameter feeds both
                    ' halves.
                    query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
                    data_adapter = New SqlDataAdapter(query, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
                    data_set = New DataSet()
                    data_adapter.Fill(data_set)
                    Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

                    ' Rows.Count values of 0, 1 and 5 give -1, 0 and 4, which select the no-match,
                    ' single and multiple branches. The last two both fill the list and show it.
                    If data_set_count < 0 Then
                        TextBox11.Focus()
                        TextBox11.SelectionStart = TextBox11.Text.Length
                        TextBox11.SelectionLength = "0"
                        ListBox17.Visible = False
                    ElseIf data_set_count = "0" Then
                        data_row = data_set.Tables(0).Rows(data_set_count)
                        ListBox17.Items.Add(data_row("acom"))
                        ListBox17.Visible = True
                        ListBox17.BringToFront()
                    ElseIf data_set_count > "0" Then
                        For i = 0 To data_set_count
                            data_row = data_set.Tables(0).Rows(i)
                            ListBox17.Items.Add(data_row("acom"))


                        Next
                        ListBox17.Visible = True
                        ListBox17.BringToFront()
                    End If
                Else
                    ListBox17.Visible = False
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commits TextBox11 when focus leaves it or Enter is pressed. One match replaces the text with
    ''' the full acom and stores it in m_sel. Several matches are offered in ListBox17 with focus
    ''' moved there. No match sends the user back to the box.
    ''' </summary>
    Private Sub TextBox11_Leave(sender As Object, e As EventArgs) Handles TextBox11.Leave
        Try
            Dim query As String
            Dim data_adapter As SqlDataAdapter
            Dim data_set As New DataSet
            Dim s_text As String = TextBox11.Text.Trim()
            ListBox17.Items.Clear()
            ' Only a blank box with a hidden list is skipped. A blank box while the list is
            ' showing still searches, and '%' + '' + '%' matches every eligible row with a
            ' non-null acom, so the whole set gets listed.
            If s_text = "" And ListBox17.Visible = False Then
                Exit Sub
            Else
            End If

            query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
            data_adapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

            ' Select, Focus and SelectAll pull focus back and highlight the text, so an unmatched
            ' entry can be retyped in one go.
            If data_set_count < 0 Then
                ListBox17.Visible = False
                TextBox11.Select()
                TextBox11.Focus()
                TextBox11.SelectAll()
            ElseIf data_set_count = "0" Then
                data_row = data_set.Tables(0).Rows(data_set_count)
                ' Assigning Text raises TextChanged, which (with nfff "0") refills and shows
                ' ListBox17 with this one entry. The Visible = False below runs afterwards and
                ' hides it again, so it must stay after the assignment.
                TextBox11.Text = data_row("acom")
                ' m_sel changes only on a single match, so a failed or ambiguous search keeps its
                ' earlier value.
                m_sel = data_row("acom")
                ListBox17.Visible = False
            ElseIf data_set_count > "0" Then
                For i = 0 To data_set_count
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox17.Items.Add(data_row("acom"))


                Next
                ListBox17.Visible = True
                ListBox17.BringToFront()
                ' When this is reached through Enter, moving focus to the list makes TextBox11
                ' lose focus for real. Its Leave event then runs this same search again and
                ' rebuilds the same list.
                ListBox17.Select()
            End If

        Catch ex As Exception
            ' The caption code here differs from the one in the TextChanged handlers, so a message
            ' can be traced to a Leave handler rather than a typing one.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub

    ''' <summary>
    ''' Enter commits through TextBox11_Leave while focus stays in the box. Escape closes the
    ''' suggestion list and empties the box, and the blank text then makes TextChanged hide the
    ''' list.
    ''' </summary>
    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox11_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox17.Visible = True Then
                ListBox17.Visible = False
            ElseIf ListBox17.Visible = True Then
                ListBox17.Visible = False
            End If
            TextBox11.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Suggests matches for TextBox173 in ListBox46, filtered the same way as TextBox11.
    ''' </summary>
    Private Sub TextBox173_TextChanged(sender As Object, e As EventArgs) Handles TextBox173.TextChanged
        If nfff = "0" Then
            Try
                Dim query As String
                Dim data_adapter As SqlDataAdapter
                Dim data_set As New DataSet
                Dim s_text As String = TextBox173.Text.Trim()
                ListBox46.Items.Clear()

                If s_text <> "" Then
                    query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
                    data_adapter = New SqlDataAdapter(query, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
                    data_set = New DataSet()
                    data_adapter.Fill(data_set)
                    Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

                    ' If nothing matches, the caret stays at the end of the box so typing can
                    ' continue, and the list is hidden.
                    If data_set_count < 0 Then
                        TextBox173.Focus()
                        TextBox173.SelectionStart = TextBox173.Text.Length
                        TextBox173.SelectionLength = "0"
                        ListBox46.Visible = False
                    ElseIf data_set_count = "0" Then
                        data_row = data_set.Tables(0).Rows(data_set_count)
                        ListBox46.Items.Add(data_row("acom"))
                        ListBox46.Visible = True
                        ListBox46.BringToFront()
                    ElseIf data_set_count > "0" Then
                        For i = 0 To data_set_count
                            data_row = data_set.Tables(0).Rows(i)
                            ListBox46.Items.Add(data_row("acom"))


                        Next
                        ListBox46.Visible = True
                        ListBox46.BringToFront()
                    End If
                Else
                    ListBox46.Visible = False
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commits TextBox173 the same way as TextBox11_Leave, but stores a unique match in bas410.
    ''' </summary>
    Private Sub TextBox173_Leave(sender As Object, e As EventArgs) Handles TextBox173.Leave
        Try
            Dim query As String
            Dim data_adapter As SqlDataAdapter
            Dim data_set As New DataSet
            Dim s_text As String = TextBox173.Text.Trim()
            ListBox46.Items.Clear()
            If s_text = "" And ListBox46.Visible = False Then
                Exit Sub
            Else
            End If

            ' Here aend = '3' or aend = '2' rows with cchek = '0' are matched, so bas410 only ever
            ' gets such an acom.
            query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
            data_adapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

            If data_set_count < 0 Then
                ListBox46.Visible = False
                TextBox173.Select()
                TextBox173.Focus()
                TextBox173.SelectAll()
            ElseIf data_set_count = "0" Then
                data_row = data_set.Tables(0).Rows(data_set_count)
                ' Writing Text reruns TextChanged, which may show ListBox46 again. Hiding the list
                ' after bas410 is set undoes that.
                TextBox173.Text = data_row("acom")
                bas410 = data_row("acom")
                ListBox46.Visible = False
            ElseIf data_set_count > "0" Then
                For i = 0 To data_set_count
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox46.Items.Add(data_row("acom"))


                Next
                ListBox46.Visible = True
                ListBox46.BringToFront()
                ' Focus moves into the list so the user can pick one of several matches; when this
                ' was reached through Enter, the box's own Leave then repeats the search.
                ListBox46.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try

    End Sub

    ''' <summary>
    ''' Enter commits through TextBox173_Leave. Escape hides ListBox46 and empties the box.
    ''' </summary>
    Private Sub TextBox173_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox173.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox173_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox46.Visible = True Then
                ListBox46.Visible = False
            ElseIf ListBox46.Visible = True Then
                ListBox46.Visible = False
            End If
            TextBox173.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Suggests matches for TextBox124 in ListBox4, using the same aend '3' or '2', cchek '0'
    ''' filter as TextBox11.
    ''' </summary>
    Private Sub Textbox124_TextChanged(sender As Object, e As EventArgs) Handles TextBox124.TextChanged
        If nfff = "0" Then
            Try
                Dim query As String
                Dim data_adapter As SqlDataAdapter
                Dim data_set As New DataSet
                Dim s_text As String = TextBox124.Text.Trim()
                ListBox4.Items.Clear()

                If s_text <> "" Then
                    query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
                    data_adapter = New SqlDataAdapter(query, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
                    data_set = New DataSet()
                    data_adapter.Fill(data_set)
                    Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

                    ' With no matches, the caret is kept at the end of the box and the list is
                    ' hidden.
                    If data_set_count < 0 Then
                        TextBox124.Focus()
                        TextBox124.SelectionStart = TextBox124.Text.Length
                        TextBox124.SelectionLength = "0"
                        ListBox4.Visible = False
                    ElseIf data_set_count = "0" Then
                        data_row = data_set.Tables(0).Rows(data_set_count)
                        ListBox4.Items.Add(data_row("acom"))
                        ListBox4.Visible = True
                        ListBox4.BringToFront()
                    ElseIf data_set_count > "0" Then
                        For i = 0 To data_set_count
                            data_row = data_set.Tables(0).Rows(i)
                            ListBox4.Items.Add(data_row("acom"))


                        Next
                        ListBox4.Visible = True
                        ListBox4.BringToFront()
                    End If
                Else
                    ListBox4.Visible = False
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commits TextBox124 when it loses focus or Enter is pressed, storing a unique match in
    ''' bas249.
    ''' </summary>
    Private Sub Textbox124_Leave(sender As Object, e As EventArgs) Handles TextBox124.Leave
        Try
            Dim query As String
            Dim data_adapter As SqlDataAdapter
            Dim data_set As New DataSet
            Dim s_text As String = TextBox124.Text.Trim()
            ListBox4.Items.Clear()
            If s_text = "" And ListBox4.Visible = False Then
                Exit Sub
            Else
            End If

            query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @s_text + '%' AND aend = '2' AND cchek = '0' order by aname asc"
            data_adapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

            If data_set_count < 0 Then
                ListBox4.Visible = False
                TextBox124.Select()
                TextBox124.Focus()
                TextBox124.SelectAll()
            ElseIf data_set_count = "0" Then
                data_row = data_set.Tables(0).Rows(data_set_count)
                ' The assignment raises TextChanged, which can reshow ListBox4 with the single
                ' entry. The hide that follows must come after it.
                TextBox124.Text = data_row("acom")
                bas249 = data_row("acom")
                ListBox4.Visible = False
            ElseIf data_set_count > "0" Then
                For i = 0 To data_set_count
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row("acom"))


                Next
                ListBox4.Visible = True
                ListBox4.BringToFront()
                ' Several matches move focus into ListBox4 so one can be picked.
                ListBox4.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try

    End Sub

    ''' <summary>
    ''' Enter commits through Textbox124_Leave. Escape hides ListBox4 and empties TextBox124.
    ''' </summary>
    Private Sub Textbox124_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox124.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Textbox124_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox4.Visible = True Then
                ListBox4.Visible = False
            ElseIf ListBox4.Visible = True Then
                ListBox4.Visible = False
            End If
            TextBox124.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Commits TextBox106. Unlike TextBox11, it only considers rows with aend '3' and cchek '0',
    ''' the same set its TextChanged uses, and a unique match goes to bas163.
    ''' </summary>
    Private Sub TextBox106_Leave(sender As Object, e As EventArgs) Handles TextBox106.Leave
        Try
            Dim query As String
            Dim data_adapter As SqlDataAdapter
            Dim data_set As New DataSet
            Dim s_text As String = TextBox106.Text.Trim()
            ListBox42.Items.Clear()
            If s_text = "" And ListBox42.Visible = False Then
                Exit Sub
            Else
            End If

            ' With a blank box and the list showing, '%%' lists every aend '3' / cchek '0' row
            ' with a non-null acom.
            query = "select * from treetable where acom like '%' + @s_text + '%' AND aend = '3' AND cchek = '0' order by aname asc"
            data_adapter = New SqlDataAdapter(query, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@s_text", s_text)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            Dim data_set_count As Integer = data_set.Tables(0).Rows.Count - 1

            If data_set_count < 0 Then
                ListBox42.Visible = False
                TextBox106.Select()
                TextBox106.Focus()
                TextBox106.SelectAll()
            ElseIf data_set_count = "0" Then
                data_row = data_set.Tables(0).Rows(data_set_count)
                ' The written-back acom usually makes the exact lookup in TextChanged find one
                ' row, so that handler hides ListBox42 and exits early. The explicit hide below
                ' covers every other case.
                TextBox106.Text = data_row("acom")
                bas163 = data_row("acom")
                ListBox42.Visible = False
            ElseIf data_set_count > "0" Then
                For i = 0 To data_set_count
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox42.Items.Add(data_row("acom"))


                Next
                ListBox42.Visible = True
                ListBox42.BringToFront()
                ' Focus moves into ListBox42 so one of the several matches can be chosen.
                ListBox42.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try

    End Sub

End Class
