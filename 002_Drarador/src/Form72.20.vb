' Provides type-ahead pickers over treetable: text boxes are paired with hidden list boxes that
' get filled with matching acom values and brought to the front. Typing runs a LIKE search in
' TextChanged. Leaving the box, or pressing Enter, runs the same search: when exactly one row
' matches, it fills the box and stores the value in a field, and when several match, focus moves
' into the list. Picking from a list by double-click or Enter writes the item back while the
' shared nfff flag is 1, so the box's search does not rerun on that write. A label beside each box
' reruns the search, or lists every row of the box's category when the box is blank.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter reuses the double-click handler, so keyboard and mouse picks take one path. Escape
    ''' abandons the list and puts the caret back in TextBox16 with its text selected for
    ''' overtyping.
    ''' </summary>
    Private Sub ListBox22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox22.KeyPress
        If e.KeyChar = Chr(13) Then ListBox22_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListBox22.Visible = False : TextBox16.Focus() : TextBox16.SelectAll()
    End Sub

    ''' <summary>
    ''' Copies the chosen item into TextBox174 and bas413, then hides the list. nfff is held at 1
    ''' only while the text is written, so a TextChanged handler that tests nfff = 0, as those of
    ''' TextBox17 and TextBox12 do, skips its search instead of reopening the list.
    ''' </summary>
    Private Sub ListBox44_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox44.DoubleClick
        Dim listt = "1"
        nfff = CInt(listt)
        TextBox174.Text = CStr(ListBox44.SelectedItem)
        bas413 = CStr(ListBox44.SelectedItem)
        ListBox44.Visible = False
        listt = "0"
        ' Resetting to 0 re-enables typing-driven searches. If this stayed at 1, later keystrokes
        ' would no longer fill any guarded list.
        nfff = CInt(listt)
    End Sub

    ''' <summary>
    ''' Preselects the first item when the list gets focus, so pressing Enter at once picks it. The
    ''' count check is needed because SetSelected(0) on an empty list throws.
    ''' </summary>
    Private Sub ListBox44_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox44.Enter
        If ListBox44.Items.Count >= 1 Then
            ListBox44.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Same key mapping as the other lists: Enter picks the selected item, and Escape hides the
    ''' list and returns to TextBox174 with its text selected.
    ''' </summary>
    Private Sub ListBox44_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox44.KeyPress
        If e.KeyChar = Chr(13) Then ListBox44_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListBox44.Visible = False : TextBox174.Focus() : TextBox174.SelectAll()
    End Sub

    ''' <summary>
    ''' Live search while typing. It runs only when nfff is 0, so text written by a list pick does
    ''' not trigger a new query. The list is cleared first. Blank text just hides it; otherwise
    ''' matches are listed without changing the text box.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        Dim listt = "0"
        If nfff = CDbl(listt) Then
            Try
                Dim query As String
                Dim data_set1 As New DataSet
                Dim data_TextBox38 As String = CStr(TextBox17.Text.Trim)
                ListBox23.Items.Clear()
                If data_TextBox38 <> "" Then


                    ' AND binds tighter than OR, so this reads as: acom contains the text, aend =
                    ' '1', and cchek is either '0' or '1'. Typing "ab" searches '%ab%', so "cab"
                    ' and "ab" both match, and results are sorted by aname rather than by acom.
                    query = "select * from treetable where acom like '%' + @search + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @search + '%' AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim data_adapter1 = New SqlClient.SqlDataAdapter(query, CSUD)
                    ' The typed text goes in as a parameter and is wrapped in % on the server, so
                    ' quotes in it cannot break the statement. A % or _ typed by the user still
                    ' acts as a LIKE wildcard.
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@search", data_TextBox38)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    ' k1 is the last row index: -1 for no rows, 0 for one, above 0 for several.
                    ' With three matches, k1 = 2 and the loop below adds rows 0, 1 and 2.
                    Dim k1 As Integer = data_set1.Tables(0).Rows.Count - 1
                    ' No match: hide the list and keep the caret at the end of the text so typing
                    ' can continue.
                    If k1 < 0 Then
                        TextBox17.Focus()
                        TextBox17.SelectionStart = TextBox17.Text.Length
                        TextBox17.SelectionLength = 0
                        ListBox23.Visible = False
                    ElseIf k1 = 0 Then
                        ' A single match is still shown as a one-item list here. Only the Leave
                        ' handler fills it into the box automatically.
                        data_row = data_set1.Tables(0).Rows(k1)
                        ListBox23.Items.Add(data_row("acom"))
                        ListBox23.Visible = True
                        ListBox23.BringToFront()

                    ElseIf k1 > 0 Then
                        For j As Integer = 0 To k1
                            data_row = data_set1.Tables(0).Rows(j)
                            ListBox23.Items.Add(data_row("acom"))
                        Next
                        ListBox23.Visible = True
                        ListBox23.BringToFront()
                    End If
                Else
                    ListBox23.Visible = False
                End If
            Catch ex As Exception
                ' A1336 marks failures from the typing search and A1335 those from the Leave
                ' search, so the message shows which path failed.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Enter runs the Leave logic in place without moving focus, so the value is resolved as if the
    ''' user had tabbed out. Escape hides the list and clears the box; clearing raises TextChanged,
    ''' which with blank text only hides the list.
    ''' </summary>
    Private Sub TextBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar = Chr(13) Then TextBox17_Leave(sender, e)
        If e.KeyChar = Chr(27) Then
            If ListBox23.Visible = True Then
                ListBox23.Visible = False
            ElseIf ListBox23.Visible = True Then
                ListBox23.Visible = False
            End If
            TextBox17.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed text when focus leaves the box. Blank text with no list open ends at
    ''' once. Otherwise the same search runs: no match reselects the text for correction, exactly
    ''' one match is written into the box and d_payment, and several matches fill ListBox23 and move
    ''' focus into it.
    ''' </summary>
    Private Sub TextBox17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.Leave
        Try
            Dim query As String
            Dim data_set1 As New DataSet
            Dim data_TextBox38 As String = CStr(TextBox17.Text.Trim)
            ListBox23.Items.Clear()
            ' If the text is blank but the list is showing, the search still runs with an empty
            ' parameter. '%' + '' + '%' then matches every acom in the category, and the list is
            ' refilled with all of them.
            If data_TextBox38 = "" And ListBox23.Visible = False Then
                Exit Sub
            End If
            query = "select * from treetable where acom like '%' + @search + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @search + '%' AND aend = '1' AND cchek = '1' order by aname asc"

            Dim data_adapter1 = New SqlClient.SqlDataAdapter(query, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@search", data_TextBox38)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim k1 As Integer = data_set1.Tables(0).Rows.Count - 1
            If k1 < 0 Then
                ListBox23.Visible = False
                TextBox17.Select()
                TextBox17.Focus()
                TextBox17.SelectAll()
            ElseIf k1 = 0 Then
                data_row = data_set1.Tables(0).Rows(k1)
                ' nfff is 0 here, so this assignment raises TextChanged, which re-queries and may
                ' show the list again; hiding it afterwards keeps it closed. d_payment takes the
                ' row's full acom, not the typed fragment.
                TextBox17.Text = data_row("acom")
                d_payment = data_row("acom")
                ListBox23.Visible = False
            ElseIf k1 > 0 Then
                For j As Integer = 0 To k1
                    data_row = data_set1.Tables(0).Rows(j)
                    ListBox23.Items.Add(data_row("acom"))
                Next
                ListBox23.Visible = True
                ListBox23.BringToFront()
                ' Focus moves into the list, whose Enter handler preselects the first item so
                ' Enter picks it at once.
                ListBox23.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the pick into TextBox17 and d_payment with nfff at 1, so TextBox17_TextChanged skips
    ''' its search, then restores 0.
    ''' </summary>
    Private Sub ListBox23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox23.DoubleClick
        Dim listt = "1"
        nfff = CInt(listt)
        TextBox17.Text = CStr(ListBox23.SelectedItem)
        d_payment = CStr(ListBox23.SelectedItem)
        ListBox23.Visible = False
        listt = "0"
        nfff = CInt(listt)
    End Sub

    ''' <summary>
    ''' Preselects the first item on entry; the guard avoids calling SetSelected on an empty list.
    ''' </summary>
    Private Sub ListBox23_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox23.Enter
        If ListBox23.Items.Count >= 1 Then
            ListBox23.SetSelected(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter picks the selected item through the double-click handler. Escape closes the list and
    ''' reselects TextBox17's text.
    ''' </summary>
    Private Sub ListBox23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox23.KeyPress
        If e.KeyChar = Chr(13) Then ListBox23_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListBox23.Visible = False : TextBox17.Focus() : TextBox17.SelectAll()
    End Sub

    ''' <summary>
    ''' Opens the picker for TextBox17. With text present, it reruns the typing search; with the box
    ''' blank, it lists every row with aend = '1' and cchek '0' or '1'. These steps use the
    ''' class-level query1, data_adapter1, data_set1, k and data_row rather than locals, and there
    ''' is no Try here, so a failed Fill is not caught in this handler.
    ''' </summary>
    Private Sub Label59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label59.Click
        Dim data_TextBox38 As String = CStr(TextBox17.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox17_TextChanged(sender, e)
        Else
            ListBox23.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' With no rows, k is -1, the loop does not run, and the list stays cleared and keeps
            ' its previous visibility. Visible and BringToFront are set on every pass, which
            ' leaves the same end state as setting them once.
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox23.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox23.Items.Add(data_row("acom"))
                ListBox23.Visible = True
                ListBox23.BringToFront()
            Next
        End If
        ' Focus goes back to the text box with the caret after the last character, so the user can
        ' keep typing to narrow the list.
        TextBox17.Focus()
        TextBox17.SelectionStart = TextBox17.Text.Length
        TextBox17.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox35 and ListBox35, using the aend = '1' list when the box is blank.
    ''' </summary>
    Private Sub Label107_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label107.Click
        Dim data_TextBox38 As String = CStr(TextBox35.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox35_TextChanged(sender, e)
        Else
            ListBox35.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox35.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox35.Items.Add(data_row("acom"))
                ListBox35.Visible = True
                ListBox35.BringToFront()
            Next
        End If
        TextBox35.Focus()
        TextBox35.SelectionStart = TextBox35.Text.Length
        TextBox35.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox169 and ListBox21, using the aend = '1' list when the box is blank.
    ''' </summary>
    Private Sub Label205_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label205.Click
        Dim data_TextBox38 As String = CStr(TextBox169.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox169_TextChanged(sender, e)
        Else
            ListBox21.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox21.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox21.Items.Add(data_row("acom"))
                ListBox21.Visible = True
                ListBox21.BringToFront()
            Next
        End If
        TextBox169.Focus()
        TextBox169.SelectionStart = TextBox169.Text.Length
        TextBox169.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox102 and ListBox37, using the aend = '1' list when the box is blank.
    ''' </summary>
    Private Sub Label144_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label144.Click
        Dim data_TextBox38 As String = CStr(TextBox102.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox102_TextChanged(sender, e)
        Else
            ListBox37.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox37.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox37.Items.Add(data_row("acom"))
                ListBox37.Visible = True
                ListBox37.BringToFront()
            Next
        End If
        TextBox102.Focus()
        TextBox102.SelectionStart = TextBox102.Text.Length
        TextBox102.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox16 and ListBox22, the list whose keys ListBox22_KeyPress handles.
    ''' </summary>
    Private Sub Label57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label57.Click
        Dim data_TextBox16 As String = CStr(TextBox16.Text.Trim)
        If data_TextBox16 <> "" Then
            TextBox16_TextChanged(sender, e)
        Else
            ListBox22.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox22.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox22.Items.Add(data_row("acom"))
                ListBox22.Visible = True
                ListBox22.BringToFront()
            Next
        End If
        TextBox16.Focus()
        TextBox16.SelectionStart = TextBox16.Text.Length
        TextBox16.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox174 and ListBox44, whose pick fills bas413.
    ''' </summary>
    Private Sub Label221_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label221.Click
        Dim data_TextBox38 As String = CStr(TextBox174.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox174_TextChanged(sender, e)
        Else
            ListBox44.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox44.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox44.Items.Add(data_row("acom"))
                ListBox44.Visible = True
                ListBox44.BringToFront()
            Next
        End If
        TextBox174.Focus()
        TextBox174.SelectionStart = TextBox174.Text.Length
        TextBox174.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox107 and ListBox40, using the aend = '1' list when the box is blank.
    ''' </summary>
    Private Sub Label158_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label158.Click
        Dim data_TextBox38 As String = CStr(TextBox107.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox107_TextChanged(sender, e)
        Else
            ListBox40.Items.Clear()
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox40.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox40.Items.Add(data_row("acom"))
                ListBox40.Visible = True
                ListBox40.BringToFront()
            Next
        End If
        TextBox107.Focus()
        TextBox107.SelectionStart = TextBox107.Text.Length
        TextBox107.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox108 and ListBox41, but the blank-box list is narrower: only rows
    ''' with aend = '3' and cchek = '0'.
    ''' </summary>
    Private Sub Label161_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label161.Click
        Dim data_TextBox38 As String = CStr(TextBox108.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox108_TextChanged(sender, e)
        Else
            ListBox41.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox41.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox41.Items.Add(data_row("acom"))
                ListBox41.Visible = True
                ListBox41.BringToFront()
            Next
        End If
        TextBox108.Focus()
        TextBox108.SelectionStart = TextBox108.Text.Length
        TextBox108.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox15 and ListBox18, with the aend = '3', cchek = '0' list when blank.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label55.Click
        Dim data_TextBox38 As String = CStr(TextBox15.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox15_TextChanged(sender, e)
        Else
            ListBox18.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox18.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox18.Items.Add(data_row("acom"))
                ListBox18.Visible = True
                ListBox18.BringToFront()
            Next
        End If
        TextBox15.Focus()
        TextBox15.SelectionStart = TextBox15.Text.Length
        TextBox15.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Same pattern for TextBox175 and ListBox45, with the aend = '3', cchek = '0' list when blank.
    ''' </summary>
    Private Sub Label224_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label224.Click
        Dim data_TextBox38 As String = CStr(TextBox175.Text.Trim)
        If data_TextBox38 <> "" Then
            TextBox175_TextChanged(sender, e)
        Else
            ListBox45.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox45.Items.Clear()
            For l = 0 To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox45.Items.Add(data_row("acom"))
                ListBox45.Visible = True
                ListBox45.BringToFront()
            Next
        End If
        TextBox175.Focus()
        TextBox175.SelectionStart = TextBox175.Text.Length
        TextBox175.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Typing search for TextBox12, built like TextBox17's but over a different set of categories
    ''' and filling ListBox16. It is likewise suppressed while nfff is not 0.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        Dim listt = "0"
        If nfff = CDbl(listt) Then
            Try
                Dim query As String
                Dim data_set1 As New DataSet
                Dim data_TextBox12 As String = CStr(TextBox12.Text.Trim)
                ListBox16.Items.Clear()
                If data_TextBox12 <> "" Then


                    ' Parsed with AND before OR: acom contains the text, cchek = '0', and aend is
                    ' either '3' or '2'. A row with aend = '3' and cchek = '1' is excluded.
                    query = "select * from treetable where acom like '%' + @search + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @search + '%' AND aend = '2' AND cchek = '0' order by aname asc"

                    Dim data_adapter1 = New SqlClient.SqlDataAdapter(query, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@search", data_TextBox12)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    ' k1 = Rows.Count - 1 picks the branch: -1 for none, 0 for one, more for
                    ' several.
                    Dim k1 As Integer = data_set1.Tables(0).Rows.Count - 1
                    If k1 < 0 Then
                        TextBox12.Focus()
                        TextBox12.SelectionStart = TextBox12.Text.Length
                        TextBox12.SelectionLength = 0
                        ListBox16.Visible = False
                    ElseIf k1 = 0 Then
                        data_row = data_set1.Tables(0).Rows(k1)
                        ListBox16.Items.Add(data_row("acom"))
                        ListBox16.Visible = True
                        ListBox16.BringToFront()

                    ElseIf k1 > 0 Then
                        For j As Integer = 0 To k1
                            data_row = data_set1.Tables(0).Rows(j)
                            ListBox16.Items.Add(data_row("acom"))
                        Next
                        ListBox16.Visible = True
                        ListBox16.BringToFront()
                    End If
                Else
                    ListBox16.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Enter resolves the text through TextBox12_Leave. Escape hides ListBox16 and blanks the box,
    ''' and the resulting TextChanged sees blank text and keeps the list hidden.
    ''' </summary>
    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = Chr(13) Then TextBox12_Leave(sender, e)
        If e.KeyChar = Chr(27) Then
            If ListBox16.Visible = True Then
                ListBox16.Visible = False
            ElseIf ListBox16.Visible = True Then
                ListBox16.Visible = False
            End If
            TextBox12.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same resolution steps as TextBox17_Leave, over the aend '3' or '2' rows, with a single match
    ''' stored in m_sdis_s.
    ''' </summary>
    Private Sub TextBox12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.Leave
        Try
            Dim query As String
            Dim data_set1 As New DataSet
            Dim data_TextBox12 As String = CStr(TextBox12.Text.Trim)
            ListBox16.Items.Clear()
            ' Blank text with a hidden list leaves nothing to resolve. Blank text with the list
            ' open searches with '%%' and relists every row in the category.
            If data_TextBox12 = "" And ListBox16.Visible = False Then
                Exit Sub
            End If
            query = "select * from treetable where acom like '%' + @search + '%' AND aend = '3' AND cchek = '0' or acom like '%' + @search + '%' AND aend = '2' AND cchek = '0' order by aname asc"

            Dim data_adapter1 = New SqlClient.SqlDataAdapter(query, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@search", data_TextBox12)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            Dim k1 As Integer = data_set1.Tables(0).Rows.Count - 1
            If k1 < 0 Then
                ListBox16.Visible = False
                TextBox12.Select()
                TextBox12.Focus()
                TextBox12.SelectAll()
            ElseIf k1 = 0 Then
                data_row = data_set1.Tables(0).Rows(k1)
                ' This write raises TextBox12_TextChanged while nfff is 0, which can reopen
                ' ListBox16; the list is hidden again afterwards. m_sdis_s receives the full acom
                ' of the matched row.
                TextBox12.Text = data_row("acom")
                m_sdis_s = data_row("acom")
                ListBox16.Visible = False
            ElseIf k1 > 0 Then
                For j As Integer = 0 To k1
                    data_row = data_set1.Tables(0).Rows(j)
                    ListBox16.Items.Add(data_row("acom"))
                Next
                ListBox16.Visible = True
                ListBox16.BringToFront()
                ' Focus moves into ListBox16 so the user can pick with the arrow keys and Enter.
                ListBox16.Select()
            End If
        Catch ex As Exception
            ' A1335 is the caption code for Leave-search failures, the same as in TextBox17_Leave.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try

    End Sub
End Class
