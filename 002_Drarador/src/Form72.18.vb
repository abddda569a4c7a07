' Provides type-ahead lookups against treetable for several text boxes, each paired with a ListBox
' that lists matching acom values ordered by aname. While the user types, a TextChanged handler
' runs a parameterised LIKE query and fills the paired list. On Leave, or on Return, which calls
' the Leave handler directly, the same query either completes the box with a single match, shows
' the list for a choice, or returns focus to the box when nothing matches. Picking from a list by
' double-click or Return copies the item into the box and into a shared variable (m_tran_s,
' bas412, bas184, bas162, bas186), and bas413 is set by the TextBox174 lookup. The shared flag
' nfff must be "0" for typing to search; the list handlers hold it at "1" around their own Text
' writes, and data_row is one shared row variable reused by every lookup.
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    Private Sub TextBox15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        ' Searches only while nfff is "0". The list pick handlers set it to "1" while they write
        ' the chosen text, so that write does not start a fresh search and reopen the list.
        If nfff = "0" Then
            Try
                Dim stro As String
                Dim ds As New DataSet, ts As String
                ts = TextBox15.Text.Trim
                ' The list is cleared before any query, so suggestions from earlier keystrokes
                ' never mix with the new ones, and an emptied box also leaves the list empty.
                ListBox18.Items.Clear()
                If ts <> "" Then
                    ' AND binds tighter than OR. The filter is therefore (acom like @ts AND aend
                    ' '3' AND cchek '0') OR (acom like @ts AND aend '2' AND cchek '0'), so both
                    ' aend values need cchek '0'.
                    stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' or acom like @ts AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim da As New SqlDataAdapter(stro, CSUD)
                    ' The text is wrapped in wildcards. Typing "ab" sends "%ab%", which matches
                    ' any acom containing "ab" anywhere. The value goes in as a parameter rather
                    ' than being joined into the SQL string.
                    da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
                    ds = New DataSet
                    da.Fill(ds)

                    ' n is the last row index, not the count. Three rows give n = 2 and the loop
                    ' runs i = 0 to 2, while zero rows give n = -1, which takes the no-match
                    ' branch.
                    Dim n As Integer = ds.Tables(0).Rows.Count - 1
                    ' With no match, focus stays in the box with the caret at the end, so the user
                    ' keeps typing, and the list is hidden.
                    If n < 0 Then
                        TextBox15.Focus()
                        TextBox15.SelectionStart = TextBox15.Text.Length
                        TextBox15.SelectionLength = "0"
                        ListBox18.Visible = False
                    ElseIf n = 0 Then
                        ' A single row is still shown as a one-entry list rather than written into
                        ' the box. Completing the text is left to Leave or to a pick from the
                        ' list.
                        data_row = ds.Tables(0).Rows(n)
                        ListBox18.Items.Add(data_row("acom"))
                        ListBox18.Visible = True
                        ListBox18.BringToFront()

                    ElseIf n > 0 Then
                        For i = 0 To n
                            data_row = ds.Tables(0).Rows(i)

                            ListBox18.Items.Add(data_row("acom"))
                        Next
                        ' BringToFront keeps the list drawn above neighbouring controls that
                        ' overlap it.
                        ListBox18.Visible = True
                        ListBox18.BringToFront()
                    End If
                Else
                    ListBox18.Visible = False
                End If
            Catch ex As Exception
                ' Caption code A1336 marks failures in the typing searches, while the Leave
                ' lookups report A1335.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        ' Return runs the Leave lookup directly without moving focus. When focus really leaves,
        ' the Leave event runs the lookup again.
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox15_Leave(sender, e)
        End If
        ' Escape hides the list and clears the box. Clearing raises TextChanged, which, with nfff
        ' at "0" and empty text, clears the items and keeps the list hidden.
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox18.Visible = True Then
                ListBox18.Visible = False
            ElseIf ListBox18.Visible = True Then
                ListBox18.Visible = False
            End If
            TextBox15.Text = ""
        End If
    End Sub
    Private Sub TextBox15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.Leave
        Try
            Dim stro As String
            Dim ds As New DataSet, ts As String
            ts = TextBox15.Text.Trim
            ListBox18.Items.Clear()
            ' The handler stops only when the box is empty and the list is hidden. Empty text with
            ' the list visible goes on with "%%", which matches every non-null acom passing the
            ' filter, so the list then shows all candidates.
            If ts = "" And ListBox18.Visible = False Then
                Exit Sub
            End If
            ' Same filter as the typing search, so Leave resolves against the same rows the user
            ' was shown.
            stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' or acom like @ts AND aend = '2' AND cchek = '0' order by aname asc"
            Dim da As New SqlDataAdapter(stro, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
            ds = New DataSet
            da.Fill(ds)

            Dim n As Integer = ds.Tables(0).Rows.Count - 1
            ' With no match, focus is put back in the box and all text selected, so the next
            ' keystroke replaces the unmatched entry.
            If n < 0 Then
                ListBox18.Visible = False
                TextBox15.Select()
                TextBox15.Focus()
                TextBox15.SelectAll()
            ElseIf n = 0 Then
                data_row = ds.Tables(0).Rows(n)
                ' A single match completes the box with the full acom value and records it in
                ' m_tran_s as the chosen value.
                TextBox15.Text = data_row("acom")
                m_tran_s = data_row("acom")
                ' Hiding comes after the Text assignment on purpose. A changed Text raises
                ' TextChanged, which with nfff at "0" reruns the search and shows the list with
                ' this one entry, so the list must be hidden afterwards.
                ListBox18.Visible = False

            ElseIf n > 0 Then
                For i = 0 To n
                    data_row = ds.Tables(0).Rows(i)

                    ListBox18.Items.Add(data_row("acom"))
                Next
                ListBox18.Visible = True
                ListBox18.BringToFront()
                ' Moving focus into the list raises ListBox18_Enter, which preselects the first
                ' item so Return can pick it at once.
                ListBox18.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Typing search for TextBox175, with the same aend '3' or '2' and cchek '0' filter as
    ''' TextBox15, feeding ListBox45.
    ''' </summary>
    Private Sub TextBox175_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox175.TextChanged
        If nfff = "0" Then
            Try
                Dim stro As String
                Dim ds As New DataSet, ts As String
                ts = TextBox175.Text.Trim
                ListBox45.Items.Clear()
                If ts <> "" Then
                    stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' or acom like @ts AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim da As New SqlDataAdapter(stro, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
                    ds = New DataSet
                    da.Fill(ds)

                    Dim n As Integer = ds.Tables(0).Rows.Count - 1
                    If n < 0 Then
                        TextBox175.Focus()
                        TextBox175.SelectionStart = TextBox175.Text.Length
                        TextBox175.SelectionLength = "0"
                        ListBox45.Visible = False
                    ElseIf n = 0 Then
                        data_row = ds.Tables(0).Rows(n)
                        ListBox45.Items.Add(data_row("acom"))
                        ListBox45.Visible = True
                        ListBox45.BringToFront()

                    ElseIf n > 0 Then
                        For i = 0 To n
                            data_row = ds.Tables(0).Rows(i)

                            ListBox45.Items.Add(data_row("acom"))
                        Next
                        ListBox45.Visible = True
                        ListBox45.BringToFront()
                    End If
                Else
                    ListBox45.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Return runs TextBox175_Leave, and Escape hides ListBox45 and clears the box, with the same
    ''' flow as TextBox15.
    ''' </summary>
    Private Sub TextBox175_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox175.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox175_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox45.Visible = True Then
                ListBox45.Visible = False
            ElseIf ListBox45.Visible = True Then
                ListBox45.Visible = False
            End If
            TextBox175.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Leave lookup for TextBox175. A single match is written into the box and into bas412, several
    ''' open ListBox45 for a choice, and none returns focus to the box.
    ''' </summary>
    Private Sub TextBox175_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox175.Leave
        Try
            Dim stro As String
            Dim ds As New DataSet, ts As String
            ts = TextBox175.Text.Trim
            ListBox45.Items.Clear()
            If ts = "" And ListBox45.Visible = False Then
                Exit Sub
            End If
            stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' or acom like @ts AND aend = '2' AND cchek = '0' order by aname asc"
            Dim da As New SqlDataAdapter(stro, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
            ds = New DataSet
            da.Fill(ds)

            Dim n As Integer = ds.Tables(0).Rows.Count - 1
            If n < 0 Then
                ListBox45.Visible = False
                TextBox175.Select()
                TextBox175.Focus()
                TextBox175.SelectAll()
            ElseIf n = 0 Then
                data_row = ds.Tables(0).Rows(n)
                TextBox175.Text = data_row("acom")
                bas412 = data_row("acom")
                ' Hidden after the Text write for the same reason as in TextBox15_Leave: the write
                ' can reopen the list through TextChanged.
                ListBox45.Visible = False

            ElseIf n > 0 Then
                For i = 0 To n
                    data_row = ds.Tables(0).Rows(i)

                    ListBox45.Items.Add(data_row("acom"))
                Next
                ListBox45.Visible = True
                ListBox45.BringToFront()
                ListBox45.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Typing search for TextBox108. Unlike the others, it first checks for an exact match and
    ''' searches only aend '3' rows.
    ''' </summary>
    Private Sub TextBox108_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox108.TextChanged
        If nfff = "0" Then
            Try
                Dim stro As String
                Dim ds As New DataSet, ts As String
                ts = TextBox108.Text.Trim
                ListBox41.Items.Clear()
                If ts.Length < 0 Then
                    ListBox41.Visible = False
                    Exit Sub
                End If
                ' Exact lookup without wildcards. If the trimmed text equals one acom exactly,
                ' there is nothing left to suggest.
                stro = "select * from treetable where acom = @ts AND aend = '3' AND cchek = '0' order by aname asc"
                Dim da As New SqlDataAdapter(stro, CSUD)
                da.SelectCommand.Parameters.AddWithValue("@ts", ts)
                ds = New DataSet
                da.Fill(ds)
                Dim n As Integer = ds.Tables(0).Rows.Count - 1

                ' Exactly one exact row means the box already holds a complete value, so the list
                ' is hidden and the LIKE search is skipped. Zero or several exact rows fall
                ' through to the search below.
                If n = 0 Then
                    ListBox41.Visible = False
                    Exit Sub
                End If

                If ts <> "" Then
                    ' The LIKE search drops the aend '2' alternative used for TextBox15 and
                    ' TextBox175, so only aend '3' with cchek '0' is listed.
                    stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' order by aname asc"
                    da = New SqlDataAdapter(stro, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
                    ds = New DataSet
                    da.Fill(ds)

                    ' n is reused from the exact query and recomputed here for the LIKE result
                    ' before any branch reads it.
                    n = ds.Tables(0).Rows.Count - 1
                    If n < 0 Then
                        TextBox108.Focus()
                        TextBox108.SelectionStart = TextBox108.Text.Length
                        TextBox108.SelectionLength = "0"
                        ListBox41.Visible = False
                    ElseIf n = 0 Then
                        data_row = ds.Tables(0).Rows(n)
                        ListBox41.Items.Add(data_row("acom"))
                        ListBox41.Visible = True
                        ListBox41.BringToFront()

                    ElseIf n > 0 Then
                        For i = 0 To n
                            data_row = ds.Tables(0).Rows(i)

                            ListBox41.Items.Add(data_row("acom"))
                        Next
                        ListBox41.Visible = True
                        ListBox41.BringToFront()
                    End If
                Else
                    ListBox41.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Return runs TextBox108_Leave, and Escape hides ListBox41 and clears the box, which through
    ''' TextChanged also empties the list.
    ''' </summary>
    Private Sub TextBox108_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox108.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox108_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox41.Visible = True Then
                ListBox41.Visible = False
            ElseIf ListBox41.Visible = True Then
                ListBox41.Visible = False
            End If
            TextBox108.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Leave lookup for TextBox108 with the same aend '3' filter as its typing search. A single
    ''' match is stored in bas184.
    ''' </summary>
    Private Sub TextBox108_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox108.Leave
        Try
            Dim stro As String
            Dim ds As New DataSet, ts As String
            ts = TextBox108.Text.Trim
            ListBox41.Items.Clear()
            If ts = "" And ListBox41.Visible = False Then
                Exit Sub
            End If
            stro = "select * from treetable where acom like @ts AND aend = '3' AND cchek = '0' order by aname asc"
            Dim da As New SqlDataAdapter(stro, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
            ds = New DataSet
            da.Fill(ds)

            Dim n As Integer = ds.Tables(0).Rows.Count - 1
            If n < 0 Then
                ListBox41.Visible = False
                TextBox108.Select()
                TextBox108.Focus()
                TextBox108.SelectAll()
            ElseIf n = 0 Then
                data_row = ds.Tables(0).Rows(n)
                TextBox108.Text = data_row("acom")
                bas184 = data_row("acom")
                ListBox41.Visible = False

            ElseIf n > 0 Then
                For i = 0 To n
                    data_row = ds.Tables(0).Rows(i)

                    ListBox41.Items.Add(data_row("acom"))
                Next
                ListBox41.Visible = True
                ListBox41.BringToFront()
                ListBox41.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected item into TextBox175 and bas412. nfff is "1" during the write so
    ''' TextChanged skips its search, then it goes back to "0" so typing searches again.
    ''' </summary>
    Private Sub ListBox45_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox45.DoubleClick
        nfff = "1"
        TextBox175.Text = ListBox45.SelectedItem
        bas412 = ListBox45.SelectedItem
        ListBox45.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the first item whenever the list receives focus. Return then picks the top entry
    ''' without arrow-key navigation, and nothing happens on an empty list.
    ''' </summary>
    Private Sub ListBox45_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox45.Enter
        If ListBox45.Items.Count >= 1 Then
            ListBox45.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Return reuses the double-click pick. Escape hides the list and returns to TextBox175 with
    ''' its text selected, leaving the text and bas412 unchanged.
    ''' </summary>
    Private Sub ListBox45_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox45.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox45_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox45.Visible = False
            TextBox175.Focus()
            TextBox175.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Pick handler for TextBox15's list: the selected acom goes into the box and m_tran_s, with
    ''' nfff raised around the write to suppress a new search.
    ''' </summary>
    Private Sub ListBox18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox18.DoubleClick
        nfff = "1"
        TextBox15.Text = ListBox18.SelectedItem
        m_tran_s = ListBox18.SelectedItem
        ListBox18.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Selecting item 0 on focus makes Return in ListBox18_KeyPress choose the first suggestion.
    ''' </summary>
    Private Sub ListBox18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox18.Enter
        If ListBox18.Items.Count >= 1 Then
            ListBox18.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the list without choosing and puts focus back on TextBox15 with its text
    ''' selected for retyping.
    ''' </summary>
    Private Sub ListBox18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox18.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ListBox18_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox18.Visible = False
            TextBox15.Focus()
            TextBox15.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Pick handler for ListBox41, filling TextBox108 and bas184. The nfff guard keeps
    ''' TextBox108_TextChanged from rerunning its exact and LIKE queries on this write.
    ''' </summary>
    Private Sub Listbox41_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox41.DoubleClick
        nfff = "1"
        TextBox108.Text = ListBox41.SelectedItem
        bas184 = ListBox41.SelectedItem
        ListBox41.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the first item so Return in Listbox41_KeyPress has a selection to copy.
    ''' </summary>
    Private Sub Listbox41_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox41.Enter
        If ListBox41.Items.Count >= 1 Then
            ListBox41.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Return picks the selected item, and Escape hides ListBox41 and selects TextBox108's text.
    ''' </summary>
    Private Sub Listbox41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox41.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Listbox41_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox41.Visible = False
            TextBox108.Focus()
            TextBox108.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Pick handler for ListBox40, which copies into TextBox107 and bas162, using the same nfff
    ''' guard as the other lists.
    ''' </summary>
    Private Sub Listbox40_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox40.DoubleClick
        nfff = "1"
        TextBox107.Text = ListBox40.SelectedItem
        bas162 = ListBox40.SelectedItem
        ListBox40.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the first item when ListBox40 gains focus.
    ''' </summary>
    Private Sub Listbox40_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox40.Enter
        If ListBox40.Items.Count >= 1 Then
            ListBox40.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Return picks from ListBox40, and Escape hides it and returns focus to TextBox107 with its
    ''' text selected.
    ''' </summary>
    Private Sub Listbox40_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox40.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Listbox40_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox40.Visible = False
            TextBox107.Focus()
            TextBox107.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Pick handler for ListBox37, which copies into TextBox102 and bas186, with nfff held at "1"
    ''' during the write.
    ''' </summary>
    Private Sub Listbox37_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox37.DoubleClick
        nfff = "1"
        TextBox102.Text = ListBox37.SelectedItem
        bas186 = ListBox37.SelectedItem
        ListBox37.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the first item when ListBox37 gains focus.
    ''' </summary>
    Private Sub Listbox37_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox37.Enter
        If ListBox37.Items.Count >= 1 Then
            ListBox37.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Return picks from ListBox37, and Escape hides it and returns focus to TextBox102 with its
    ''' text selected.
    ''' </summary>
    Private Sub Listbox37_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox37.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            Listbox37_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox37.Visible = False
            TextBox102.Focus()
            TextBox102.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Key handling for TextBox174 and ListBox44. Return runs the Leave lookup at once, and Escape
    ''' hides the list and clears the box.
    ''' </summary>
    Private Sub TextBox174_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox174.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox174_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox44.Visible = True Then
                ListBox44.Visible = False
            ElseIf ListBox44.Visible = True Then
                ListBox44.Visible = False
            End If
            TextBox174.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Leave lookup for TextBox174. A single match is stored in bas413, several open ListBox44, and
    ''' none returns focus to the box.
    ''' </summary>
    Private Sub TextBox174_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox174.Leave
        Try
            Dim stro As String
            Dim ds As New DataSet, ts As String
            ts = TextBox174.Text.Trim
            ListBox44.Items.Clear()
            If ts = "" And ListBox44.Visible = False Then
                Exit Sub
            End If
            ' Precedence gives (like AND aend '1' AND cchek '0') OR (like AND aend '1' AND cchek
            ' '1'), so only aend '1' rows are listed, with cchek either '0' or '1'.
            stro = "select * from treetable where acom like @ts AND aend = '1' AND cchek = '0' OR acom like @ts AND aend = '1' AND cchek = '1' order by aname asc"
            Dim da As New SqlDataAdapter(stro, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
            ds = New DataSet
            da.Fill(ds)

            Dim n As Integer = ds.Tables(0).Rows.Count - 1
            If n < 0 Then
                ListBox44.Visible = False
                TextBox174.Select()
                TextBox174.Focus()
                TextBox174.SelectAll()
            ElseIf n = 0 Then
                data_row = ds.Tables(0).Rows(n)
                TextBox174.Text = data_row("acom")
                bas413 = data_row("acom")
                ListBox44.Visible = False

            ElseIf n > 0 Then
                For i = 0 To n
                    data_row = ds.Tables(0).Rows(i)

                    ListBox44.Items.Add(data_row("acom"))
                Next
                ListBox44.Visible = True
                ListBox44.BringToFront()
                ' Focus moves into ListBox44 so the user can choose among several matches with the
                ' keyboard.
                ListBox44.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Typing search for TextBox174 using the same aend '1' filter as its Leave lookup. One or more
    ''' matches show ListBox44, and an empty box hides it.
    ''' </summary>
    Private Sub TextBox174_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox174.TextChanged
        If nfff = "0" Then
            Try
                Dim stro As String
                Dim ds As New DataSet, ts As String
                ts = TextBox174.Text.Trim
                ListBox44.Items.Clear()
                If ts <> "" Then
                    stro = "select * from treetable where acom like @ts AND aend = '1' AND cchek = '0' OR acom like @ts AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim da As New SqlDataAdapter(stro, CSUD)
                    da.SelectCommand.Parameters.AddWithValue("@ts", "%" & ts & "%")
                    ds = New DataSet
                    da.Fill(ds)

                    Dim n As Integer = ds.Tables(0).Rows.Count - 1
                    If n < 0 Then
                        TextBox174.Focus()
                        TextBox174.SelectionStart = TextBox174.Text.Length
                        ' Caret is kept at the end with nothing selected, so a mistyped character
                        ' can be corrected without losing the rest.
                        TextBox174.SelectionLength = "0"
                        ListBox44.Visible = False
                    ElseIf n = 0 Then
                        data_row = ds.Tables(0).Rows(n)
                        ListBox44.Items.Add(data_row("acom"))
                        ListBox44.Visible = True
                        ListBox44.BringToFront()

                    ElseIf n > 0 Then
                        For i = 0 To n
                            data_row = ds.Tables(0).Rows(i)

                            ListBox44.Items.Add(data_row("acom"))
                        Next
                        ListBox44.Visible = True
                        ListBox44.BringToFront()
                    End If
                Else
                    ListBox44.Visible = False
                End If
            Catch ex As Exception
                ' Same A1336 caption as the other typing searches.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Key handling for TextBox16 and ListBox22. Return runs TextBox16_Leave directly, and Escape
    ''' hides ListBox22 and clears the box.
    ''' </summary>
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            TextBox16_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox22.Visible = True Then
                ListBox22.Visible = False
            ElseIf ListBox22.Visible = True Then
                ListBox22.Visible = False
            End If
            TextBox16.Text = ""
        End If
    End Sub

End Class
