' Gives several text boxes on this form a type-ahead lookup against the treetable table. Typing
' runs a LIKE search on acom and shows the matching names in a companion list box; leaving the box
' or pressing Enter resolves the text to one name or opens the list for a choice. A chosen or
' resolved name is written back to the text box and, for some boxes, copied into m_fdis_b,
' m_tran_b or m_buy. The shared nfff flag ties these steps together: list-selection handlers set
' it to "1" while they write into a text box, so the TextChanged handlers skip their query, and
' then reset it to "0".
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ListBox12 from every acom that contains the current text, limited to rows whose
    ''' aend is 3 or 2 and whose cchek is 0. It does nothing while nfff is not "0", which is how
    ''' programmatic writes to TextBox21 avoid a new search.
    ''' </summary>
    Private Sub TextBox21_TextChanged(sender As Object, e As EventArgs) Handles TextBox21.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox21.Text.Trim
                ' Clearing first means each keystroke rebuilds the list from scratch, so no
                ' earlier suggestions survive a changed search. If the query then throws, the list
                ' stays empty but keeps its current visibility.
                ListBox12.Items.Clear()
                If my_data <> "" Then
                    ' AND binds tighter than OR, so this reads as (acom LIKE text AND aend 3 AND
                    ' cchek 0) OR (acom LIKE text AND aend 2 AND cchek 0). The single @acom
                    ' parameter serves both halves.
                    sql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim sda As New SqlDataAdapter(sql, CSUD)
                    ' Wrapping the text in % matches it anywhere in acom, so "ab" finds both "cab"
                    ' and "abc". Any % or _ the user types is passed through unchanged and acts as
                    ' a LIKE wildcard too.
                    sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    ' Fill opens and closes the connection itself and leaves the result in
                    ' ds.Tables(0).
                    sda.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        ' x is the row count minus one, so it doubles as the last row index. No
                        ' rows give -1 and one row gives 0; three rows give 2, which the loop
                        ' below walks as indexes 0, 1 and 2.
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            ' With no match the list is hidden and the caret goes to the end of
                            ' the text with nothing selected, so further typing appends instead of
                            ' replacing the entry.
                            TextBox21.Focus()
                            TextBox21.SelectionStart = TextBox21.Text.Length
                            TextBox21.SelectionLength = "0"
                            ListBox12.Visible = False
                        ElseIf x = "0" Then
                            ' A single match is only offered in the list here. Writing it into
                            ' TextBox21 is left to the resolve step in TextBox21_Leave.
                            data_row = ds.Tables(0).Rows(x)
                            ListBox12.Items.Add(data_row.Item("acom"))
                            ListBox12.Visible = True
                            ' BringToFront raises the list above sibling controls it overlaps, so
                            ' the suggestions are not drawn behind other fields.
                            ListBox12.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox12.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox12.Visible = True
                            ListBox12.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ' Empty or all-space text hides the list without touching the database.
                    ListBox12.Visible = False
                Else
                    ListBox12.Visible = False
                End If
            Catch ex As Exception
                ' Any database or conversion error is shown in a message box whose caption carries
                ' the code shown, and the list is left as cleared above.
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same resolve step as leaving the box, so the user can confirm without moving
    ''' focus. Escape hides any open list and clears the text.
    ''' </summary>
    Private Sub TextBox21_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox21_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox12.Visible = True Then
                ListBox12.Visible = False
            ElseIf ListBox12.Visible = True Then
                ListBox12.Visible = False
            End If
            ' Clearing the text fires TextChanged, which sees empty text and keeps ListBox12
            ' hidden.
            TextBox21.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves TextBox21 to a stored name. Exactly one match is written into the box and into
    ''' m_fdis_b; several matches open ListBox12 with focus for a choice; no match keeps the user in
    ''' the box with the text selected for retyping. It is called from TextBox21_KeyPress on Enter
    ''' and uses the same filter as TextBox21_TextChanged.
    ''' </summary>
    Private Sub TextBox21_Leave(sender As Object, e As EventArgs)
        Try
            Dim sql As String
            Dim ds As New DataSet
            Dim dv As DataView
            Dim my_data As String = TextBox21.Text.Trim

            ListBox12.Items.Clear()
            ' Returns early only when there is nothing to resolve. Empty text with the list open
            ' still runs the query, and "%%" then matches every non-null acom the filter allows.
            If my_data = "" And ListBox12.Visible = False Then
                Return
            End If
            sql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
            Dim sda As New SqlDataAdapter(sql, CSUD)
            sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
            ds = New DataSet
            sda.Fill(ds)
            dv = ds.Tables(0).DefaultView
            With dv
                Dim x As Integer = ds.Tables(0).Rows.Count - 1
                If x < 0 Then
                    ' Selecting all the text lets the next keystroke replace the whole unmatched
                    ' entry.
                    ListBox12.Visible = False
                    TextBox21.Select()
                    TextBox21.Focus()
                    TextBox21.SelectAll()
                ElseIf x = "0" Then
                    data_row = ds.Tables(0).Rows(x)
                    ' Writing the full acom into the box fires TextChanged while nfff is "0",
                    ' which can re-show ListBox12 with this one item. Hiding the list after the
                    ' write keeps it closed, so this order matters.
                    TextBox21.Text = data_row("acom")
                    ' m_fdis_b receives the stored acom text rather than the partial input, so
                    ' typed "ab" is stored as "cab" when that is the only match.
                    m_fdis_b = data_row("acom")
                    ListBox12.Visible = False
                ElseIf x > "0" Then
                    For i As Integer = "0" To x
                        data_row = ds.Tables(0).Rows(i)
                        ListBox12.Items.Add(data_row.Item("acom"))
                    Next i
                    ListBox12.Visible = True
                    ListBox12.BringToFront()
                    ' Select moves focus into the list, which raises ListBox12_Enter and
                    ' preselects the first item, so Enter or Escape can be pressed at once.
                    ListBox12.Select()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the selected item as the final choice for TextBox21 and m_fdis_b. nfff is held at "1"
    ''' during the write so TextBox21_TextChanged skips its search and does not reopen the list. It
    ''' must go back to "0", or every TextChanged lookup in this file stays disabled.
    ''' </summary>
    Private Sub ListBox12_DoubleClick(sender As Object, e As EventArgs)
        nfff = "1"
        TextBox21.Text = ListBox12.SelectedItem
        m_fdis_b = ListBox12.SelectedItem
        ListBox12.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Preselecting item 0 when the list gains focus gives the keyboard path a SelectedItem, so
    ''' Enter in ListBox12_KeyPress has a name to copy whenever the list is non-empty.
    ''' </summary>
    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        If (ListBox12.Items.Count >= 1) Then
            ListBox12.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter reuses the double-click handler to accept the highlighted name. Escape closes the list
    ''' and returns focus to TextBox21 with its text selected, keeping the typed text.
    ''' </summary>
    Private Sub ListBox12_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles ListBox12.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox12_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox12.Visible = False
            TextBox21.Focus()
            TextBox21.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Same type-ahead as TextBox21_TextChanged, but for TextBox8 and ListBox11, with the same aend
    ''' 3 or 2 and cchek 0 filter.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox8.Text.Trim
                ListBox11.Items.Clear()
                If my_data <> "" Then
                    sql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim sda As New SqlDataAdapter(sql, CSUD)
                    sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    sda.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            TextBox8.Focus()
                            TextBox8.SelectionStart = TextBox8.Text.Length
                            TextBox8.SelectionLength = "0"
                            ListBox11.Visible = False
                        ElseIf x = "0" Then
                            data_row = ds.Tables(0).Rows(x)
                            ListBox11.Items.Add(data_row.Item("acom"))
                            ListBox11.Visible = True
                            ListBox11.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox11.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox11.Visible = True
                            ListBox11.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ListBox11.Visible = False
                Else
                    ListBox11.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter and Escape handling for TextBox8, following the same pattern as TextBox21_KeyPress.
    ''' </summary>
    Private Sub TextBox8_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox8_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox11.Visible = True Then
                ListBox11.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            End If
            TextBox8.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolve step for TextBox8, wired to its Leave event and to Enter in TextBox8_KeyPress. A
    ''' single match is stored in m_tran_b.
    ''' </summary>
    Private Sub TextBox8_Leave(sender As Object, e As EventArgs) Handles TextBox8.Leave
        Try
            Dim sql As String
            Dim ds As New DataSet
            Dim dv As DataView
            Dim my_data As String = TextBox8.Text.Trim

            ListBox11.Items.Clear()
            If my_data = "" And ListBox11.Visible = False Then
                Return
            End If
            sql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
            Dim sda As New SqlDataAdapter(sql, CSUD)
            sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
            ds = New DataSet
            sda.Fill(ds)
            dv = ds.Tables(0).DefaultView
            With dv
                Dim x As Integer = ds.Tables(0).Rows.Count - 1
                If x < 0 Then
                    ListBox11.Visible = False
                    TextBox8.Select()
                    TextBox8.Focus()
                    TextBox8.SelectAll()
                ElseIf x = "0" Then
                    data_row = ds.Tables(0).Rows(x)
                    ' As in TextBox21_Leave, this write may fire TextChanged and reopen ListBox11,
                    ' so hiding the list afterwards keeps it closed.
                    TextBox8.Text = data_row("acom")
                    m_tran_b = data_row("acom")
                    ListBox11.Visible = False
                ElseIf x > "0" Then
                    For i As Integer = "0" To x
                        data_row = ds.Tables(0).Rows(i)
                        ListBox11.Items.Add(data_row.Item("acom"))
                    Next i
                    ListBox11.Visible = True
                    ListBox11.BringToFront()
                    ListBox11.Select()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub

    ''' <summary>
    ''' Commits the chosen name to TextBox8 and m_tran_b. nfff is set to "1" around the write so the
    ''' TextChanged search is skipped.
    ''' </summary>
    Private Sub ListBox11_DoubleClick(sender As Object, e As EventArgs) Handles ListBox11.DoubleClick
        nfff = "1"
        TextBox8.Text = ListBox11.SelectedItem
        m_tran_b = ListBox11.SelectedItem
        ListBox11.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Preselects the first suggestion so Enter in ListBox11_KeyPress has an item to commit.
    ''' </summary>
    Private Sub ListBox11_Enter(sender As Object, e As EventArgs) Handles ListBox11.Enter
        If (ListBox11.Items.Count >= 1) Then
            ListBox11.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter commits the highlighted name through ListBox11_DoubleClick. Escape returns focus to
    ''' TextBox8 with its text selected.
    ''' </summary>
    Private Sub ListBox11_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles ListBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox11_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox11.Visible = False
            TextBox8.Focus()
            TextBox8.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Type-ahead for TextBox7 into ListBox7 with a different filter: aend must be 1, while cchek
    ''' may be 0 or 1.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox7.Text.Trim
                ListBox7.Items.Clear()
                If my_data <> "" Then
                    ' Because AND is applied before OR, this is equivalent to acom LIKE text AND
                    ' aend = '1' AND cchek IN ('0','1').
                    sql = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim sda As New SqlDataAdapter(sql, CSUD)
                    sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    sda.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            TextBox7.Focus()
                            TextBox7.SelectionStart = TextBox7.Text.Length
                            TextBox7.SelectionLength = "0"
                            ListBox7.Visible = False
                        ElseIf x = "0" Then
                            data_row = ds.Tables(0).Rows(x)
                            ListBox7.Items.Add(data_row.Item("acom"))
                            ListBox7.Visible = True
                            ListBox7.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox7.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox7.Visible = True
                            ListBox7.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ListBox7.Visible = False
                Else
                    ListBox7.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Resolve step for TextBox9 and ListBox13 on leaving the box, filtering on aend 3 or 1 with
    ''' cchek 0. A single match is written to the box and to m_buy; several matches open ListBox13
    ''' with focus.
    ''' </summary>
    Private Sub TextBox9_Leave(sender As Object, e As EventArgs) Handles TextBox9.Leave
        Try
            Dim sql As String
            Dim ds As New DataSet
            Dim dv As DataView
            Dim my_data As String = TextBox9.Text.Trim

            ListBox13.Items.Clear()
            If my_data = "" And ListBox13.Visible = False Then
                Return
            End If
            ' Rows are ordered by aname while the list shows acom, so suggestions appear in aname
            ' order, which need not be alphabetical by the displayed text.
            sql = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '1' AND cchek = '0' order by aname asc"
            Dim sda As New SqlDataAdapter(sql, CSUD)
            sda.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
            ds = New DataSet
            sda.Fill(ds)
            dv = ds.Tables(0).DefaultView
            With dv
                Dim x As Integer = ds.Tables(0).Rows.Count - 1
                If x < 0 Then
                    ListBox13.Visible = False
                    TextBox9.Select()
                    TextBox9.Focus()
                    TextBox9.SelectAll()
                ElseIf x = "0" Then
                    data_row = ds.Tables(0).Rows(x)
                    ' Same order as in the other resolve steps: write the match, store it in
                    ' m_buy, then hide ListBox13.
                    TextBox9.Text = data_row("acom")
                    m_buy = data_row("acom")
                    ListBox13.Visible = False
                ElseIf x > "0" Then
                    For i As Integer = "0" To x
                        data_row = ds.Tables(0).Rows(i)
                        ListBox13.Items.Add(data_row.Item("acom"))
                    Next i
                    ListBox13.Visible = True
                    ListBox13.BringToFront()
                    ListBox13.Select()
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Commits the selected item to TextBox9 and m_buy. nfff brackets the write so any TextChanged
    ''' lookup that checks nfff stays quiet.
    ''' </summary>
    Private Sub ListBox13_DoubleClick(sender As Object, e As EventArgs)
        nfff = "1"
        TextBox9.Text = ListBox13.SelectedItem
        m_buy = ListBox13.SelectedItem
        ListBox13.Visible = False
        nfff = "0"

    End Sub
    ''' <summary>
    ''' Preselects the first entry so the Enter key in ListBox13_KeyPress has a name to commit.
    ''' </summary>
    Private Sub ListBox13_Enter(sender As Object, e As EventArgs) Handles ListBox13.Enter
        If (ListBox13.Items.Count >= 1) Then
            ListBox13.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter commits through ListBox13_DoubleClick. Escape hides the list and returns focus to
    ''' TextBox9 with its text selected.
    ''' </summary>
    Private Sub ListBox13_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles ListBox13.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox13_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then
            ListBox13.Visible = False
            TextBox9.Focus()
            TextBox9.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Type-ahead for TextBox276 into ListBox38 with the aend 1, cchek 0 or 1 filter, preceded by
    ''' an exact-match check. If the trimmed text equals exactly one stored acom, the list is hidden
    ''' and no LIKE search runs, so a completed entry stops prompting.
    ''' </summary>
    Private Sub TextBox276_TextChanged(sender As Object, e As EventArgs) Handles TextBox276.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox276.Text.Trim
                ListBox38.Items.Clear()
                If my_data.Length < "0" Then
                    ListBox38.Visible = False
                    Return
                End If
                ' This first query uses = instead of LIKE and passes the text without % wrappers,
                ' so only a full, exact acom counts.
                sql = "select * from treetable where acom = @acom AND aend = '1' AND cchek = '0' OR acom = @acom AND aend = '1' AND cchek = '1' order by aname asc"
                Dim sda As New SqlDataAdapter(sql, CSUD)
                sda.SelectCommand.Parameters.AddWithValue("@acom", my_data)
                ds = New DataSet
                sda.Fill(ds)
                dv = ds.Tables(0).DefaultView
                With dv
                    Dim x As Integer = ds.Tables(0).Rows.Count - 1
                    ' Only a count of exactly one ends the handler. Zero exact matches, or two or
                    ' more, fall through to the LIKE search, so a name stored twice still shows
                    ' suggestions.
                    If x = "0" Then
                        ListBox38.Visible = False
                        Return
                    End If
                End With
                ' Empty text skips the LIKE search and hides the list, although the exact query
                ' above has already run with an empty parameter.
                If my_data <> "" Then
                    sql = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim sda11 As New SqlDataAdapter(sql, CSUD)
                    ' Here the text gets % on both sides, so "ab" matches "cab" and "abc". From
                    ' this point the handling follows TextBox21_TextChanged.
                    sda11.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    sda11.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            TextBox276.Focus()
                            TextBox276.SelectionStart = TextBox276.Text.Length
                            TextBox276.SelectionLength = "0"
                            ListBox38.Visible = False
                        ElseIf x = "0" Then
                            data_row = ds.Tables(0).Rows(x)
                            ListBox38.Items.Add(data_row.Item("acom"))
                            ListBox38.Visible = True
                            ListBox38.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox38.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox38.Visible = True
                            ListBox38.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ListBox38.Visible = False
                Else
                    ListBox38.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5231")
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Same exact-then-partial lookup as TextBox276_TextChanged, for TextBox216 and ListBox9.
    ''' </summary>
    Private Sub TextBox216_TextChanged(sender As Object, e As EventArgs) Handles TextBox216.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox216.Text.Trim
                ListBox9.Items.Clear()
                If my_data.Length < "0" Then
                    ListBox9.Visible = False
                    Return
                End If
                sql = "select * from treetable where acom = @acom AND aend = '1' AND cchek = '0' OR acom = @acom AND aend = '1' AND cchek = '1' order by aname asc"
                Dim sda As New SqlDataAdapter(sql, CSUD)
                sda.SelectCommand.Parameters.AddWithValue("@acom", my_data)
                ds = New DataSet
                sda.Fill(ds)
                dv = ds.Tables(0).DefaultView
                With dv
                    Dim x As Integer = ds.Tables(0).Rows.Count - 1
                    ' One exact stored match hides ListBox9 and ends the handler before the LIKE
                    ' search.
                    If x = "0" Then
                        ListBox9.Visible = False
                        Return
                    End If
                End With
                If my_data <> "" Then
                    sql = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim sda11 As New SqlDataAdapter(sql, CSUD)
                    sda11.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    sda11.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            TextBox216.Focus()
                            TextBox216.SelectionStart = TextBox216.Text.Length
                            TextBox216.SelectionLength = "0"
                            ListBox9.Visible = False
                        ElseIf x = "0" Then
                            data_row = ds.Tables(0).Rows(x)
                            ListBox9.Items.Add(data_row.Item("acom"))
                            ListBox9.Visible = True
                            ListBox9.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox9.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox9.Visible = True
                            ListBox9.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ListBox9.Visible = False
                Else
                    ListBox9.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4836")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same exact-then-partial lookup as TextBox276_TextChanged, for TextBox226 and ListBox27.
    ''' </summary>
    Private Sub TextBox226_TextChanged(sender As Object, e As EventArgs) Handles TextBox226.TextChanged
        If nfff = "0" Then
            Try
                Dim sql As String
                Dim ds As New DataSet
                Dim dv As DataView
                Dim my_data As String = TextBox226.Text.Trim
                ListBox27.Items.Clear()
                If my_data.Length < "0" Then
                    ListBox27.Visible = False
                    Return
                End If
                sql = "select * from treetable where acom = @acom AND aend = '1' AND cchek = '0' OR acom = @acom AND aend = '1' AND cchek = '1' order by aname asc"
                Dim sda As New SqlDataAdapter(sql, CSUD)
                sda.SelectCommand.Parameters.AddWithValue("@acom", my_data)
                ds = New DataSet
                sda.Fill(ds)
                dv = ds.Tables(0).DefaultView
                With dv
                    Dim x As Integer = ds.Tables(0).Rows.Count - 1
                    ' One exact stored match hides ListBox27 and ends the handler before the LIKE
                    ' search.
                    If x = "0" Then
                        ListBox27.Visible = False
                        Return
                    End If
                End With
                If my_data <> "" Then
                    sql = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim sda11 As New SqlDataAdapter(sql, CSUD)
                    sda11.SelectCommand.Parameters.AddWithValue("@acom", "%" & my_data & "%")
                    ds = New DataSet
                    sda11.Fill(ds)
                    dv = ds.Tables(0).DefaultView
                    With dv
                        Dim x As Integer = ds.Tables(0).Rows.Count - 1
                        If x < 0 Then
                            TextBox226.Focus()
                            TextBox226.SelectionStart = TextBox226.Text.Length
                            TextBox226.SelectionLength = "0"
                            ListBox27.Visible = False
                        ElseIf x = "0" Then
                            data_row = ds.Tables(0).Rows(x)
                            ListBox27.Items.Add(data_row.Item("acom"))
                            ListBox27.Visible = True
                            ListBox27.BringToFront()
                        ElseIf x > "0" Then
                            For i As Integer = "0" To x
                                data_row = ds.Tables(0).Rows(i)
                                ListBox27.Items.Add(data_row.Item("acom"))
                            Next i
                            ListBox27.Visible = True
                            ListBox27.BringToFront()
                        End If
                    End With
                ElseIf my_data = "" Then
                    ListBox27.Visible = False
                Else
                    ListBox27.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5034")
            End Try
        End If
    End Sub

End Class
