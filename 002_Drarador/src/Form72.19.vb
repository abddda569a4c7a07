' Type-ahead lookup for five text box and list box pairs on Form72, each matching typed text
' against the acom column of treetable. While the user types, a LIKE '%text%' query fills the
' paired list and raises it above other controls. When focus leaves a box or Enter is pressed, one
' match is written back into the box and into a form field (selbox, bas40, bas39, bas186 or
' bas162), and several matches move focus into the list. Escape hides the list and empties the
' box. The shared nfff flag must equal "0" for the TextChanged handlers to query, and data_row is
' a form-level row that every handler reuses as scratch.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

#Region "Listbox"
    ''' <summary>
    ''' Resolves the typed fragment when focus leaves TextBox16. Zero matches keep the user in the
    ''' box, one match completes the text and sets selbox, and more than one hands focus to
    ''' ListBox22 so the user can choose.
    ''' </summary>
    Private Sub TextBox16_Leave(sender As Object, e As EventArgs) Handles TextBox16.Leave
        Try
            Dim yra As String
            Dim da As New DataSet
            Dim com As String = TextBox16.Text.Trim
            ' The list is emptied before the early exit below, so no stale entries survive leaving
            ' the box.
            ListBox22.Items.Clear()
            ' Empty text with a hidden list needs no lookup. If the list is visible and the text
            ' is empty, the query runs with "%%", which matches every qualifying row whose acom is
            ' not null.
            If com = "" And ListBox22.Visible = False Then Exit Sub
            ' AND binds tighter than OR, so the filter reads (acom matches AND aend='1' AND
            ' cchek='0') OR (acom matches AND aend='1' AND cchek='1'). That means aend must be '1'
            ' and cchek either '0' or '1'. Rows are sorted by aname, not by the acom text that is
            ' displayed.
            yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

            Dim da1 As New SqlDataAdapter(yra, CSUD)
            ' The wildcards go into the parameter value, not the SQL text, so typed characters
            ' stay data. For example, "ab" becomes "%ab%" and matches any acom containing ab. A
            ' typed % or _ still acts as a LIKE wildcard inside the value.
            da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
            da = New DataSet
            da1.Fill(da)
            ' fgb is the index of the last row: 0 rows gives -1, 1 row gives 0 and 4 rows gives 3.
            ' The branches below test it against exactly these three cases.
            Dim fgb = da.Tables(0).Rows.Count - 1
            If fgb < 0 Then
                ListBox22.Visible = False
                ' Select, Focus and SelectAll return focus to the box with the whole text
                ' highlighted, so the next keystroke replaces the unmatched entry.
                Me.TextBox16.Select()
                TextBox16.Focus()
                TextBox16.SelectAll()
            ElseIf fgb = "0" Then
                data_row = da.Tables(0).Rows(fgb)
                TextBox16.Text = data_row.Item("acom")
                selbox = data_row.Item("acom")
                ListBox22.Visible = False
            ElseIf fgb > "0" Then
                ' The loop from 0 To fgb covers every row, so with fgb = 3 it adds rows 0 through
                ' 3.
                For a = 0 To fgb
                    data_row = da.Tables(0).Rows(a)
                    ListBox22.Items.Add(data_row.Item("acom"))
                Next
                ListBox22.Visible = True
                ListBox22.BringToFront()
                ' Selecting the list moves focus into it, which raises ListBox22_Enter and
                ' preselects the first item.
                ListBox22.Select()
            End If
        Catch ex As Exception
            ' Any failure, such as a connection, SQL or missing-column error, is only reported
            ' here, and the list keeps whatever state it had reached.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Commits a mouse pick from ListBox22. nfff is set to 1 around the write so that
    ''' TextBox16_TextChanged, which searches only while nfff is "0", does not reopen the list for
    ''' the value just chosen. It must go back to 0 afterwards, or every type-ahead handler stays
    ''' disabled.
    ''' </summary>
    Private Sub ListBox22_DoubleClick(sender As Object, e As EventArgs) Handles ListBox22.DoubleClick
        nfff = 1
        TextBox16.Text = ListBox22.SelectedItem
        selbox = ListBox22.SelectedItem
        ListBox22.Visible = False
        nfff = 0
    End Sub
    ''' <summary>
    ''' Selects the first entry as soon as the list gets focus. The count check is needed because
    ''' SetSelected(0) on an empty list would throw.
    ''' </summary>
    Private Sub ListBox22_Enter(sender As Object, e As EventArgs) Handles ListBox22.Enter
        If ListBox22.Items.Count >= 1 Then
            ListBox22.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Live search while typing into TextBox16. Unlike the Leave handler, it never rewrites the
    ''' text: even a single match is only offered in ListBox22, and focus stays in the box.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        If nfff = "0" Then
            Try
                Dim yra As String
                Dim da As New DataSet
                Dim com As String = TextBox16.Text.Trim
                ListBox22.Items.Clear()
                ' Clearing the box hides the list without a database round trip.
                If com = "" Then
                    ListBox22.Visible = False
                Else
                    yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim da1 As New SqlDataAdapter(yra, CSUD)
                    da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
                    da = New DataSet
                    da1.Fill(da)
                    Dim fgb = da.Tables(0).Rows.Count - 1
                    ' With no match, the caret moves to the end with nothing selected, so typing
                    ' continues where it left off.
                    If fgb < 0 Then
                        TextBox16.Focus()
                        TextBox16.SelectionStart = TextBox16.Text.Length
                        TextBox16.SelectionLength = "0"
                        ListBox22.Visible = False
                    ElseIf fgb = "0" Then
                        data_row = da.Tables(0).Rows(fgb)
                        ListBox22.Items.Add(data_row.Item("acom"))
                        ListBox22.Visible = True
                        ListBox22.BringToFront()
                    ElseIf fgb > "0" Then
                        For a = 0 To fgb
                            data_row = da.Tables(0).Rows(a)
                            ListBox22.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox22.Visible = True
                        ' BringToFront raises the list above overlapping controls in the z-order,
                        ' since it is drawn over other parts of the form.
                        ListBox22.BringToFront()
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Before the LIKE search, checks whether the text is an exact acom. If exactly one row matches
    ''' exactly (fgb = 0), the list is hidden and the search is skipped, so a completed value does
    ''' not keep its own list open.
    ''' </summary>
    Private Sub TextBox107_TextChanged(sender As Object, e As EventArgs) Handles TextBox107.TextChanged
        If nfff = "0" Then
            Try
                Dim yra As String
                Dim da As New DataSet
                Dim com As String = TextBox107.Text.Trim
                ListBox40.Items.Clear()
                If com.Length < "0" Then
                    ListBox40.Visible = False
                    Exit Sub
                Else
                    yra = "select * from treetable where acom = @com AND aend = '1' AND cchek = '0' OR acom = @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim dat As New SqlDataAdapter(yra, CSUD)
                    dat.SelectCommand.Parameters.AddWithValue("@com", com)
                    da = New DataSet
                    dat.Fill(da)
                    Dim fgb = da.Tables(0).Rows.Count - 1
                    ' Only a count of exactly one exact match exits here. Two or more rows sharing
                    ' the same acom fall through to the LIKE search and are listed.
                    If fgb = 0 Then
                        ListBox40.Visible = False
                        Exit Sub
                    End If
                    ' Empty text reaches this point after the exact query, and the list is hidden
                    ' without a LIKE search.
                    If com = "" Then
                        ListBox40.Visible = False
                    Else
                        yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

                        Dim da1 As New SqlDataAdapter(yra, CSUD)
                        da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
                        da = New DataSet
                        da1.Fill(da)
                        ' fgb is reused for the LIKE result, so the branches below reflect only
                        ' the second query.
                        fgb = da.Tables(0).Rows.Count - 1
                        If fgb < 0 Then
                            TextBox107.Focus()
                            TextBox107.SelectionStart = TextBox107.Text.Length
                            TextBox107.SelectionLength = "0"
                            ListBox40.Visible = False
                        ElseIf fgb = "0" Then
                            data_row = da.Tables(0).Rows(fgb)
                            ListBox40.Items.Add(data_row.Item("acom"))
                            ListBox40.Visible = True
                            ListBox40.BringToFront()
                        ElseIf fgb > "0" Then
                            For a = 0 To fgb
                                data_row = da.Tables(0).Rows(a)
                                ListBox40.Items.Add(data_row.Item("acom"))
                            Next
                            ListBox40.Visible = True
                            ListBox40.BringToFront()
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter (13) runs the Leave logic without moving focus, and Escape (27) hides ListBox40 and
    ''' empties the box. Emptying the box raises TextChanged, which sees empty text and keeps the
    ''' list hidden.
    ''' </summary>
    Private Sub TextBox107_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox107.KeyPress
        If e.KeyChar = Chr(13) Then
            ' KeyPressEventArgs derives from EventArgs, so it can be passed to the Leave handler,
            ' which uses neither argument.
            TextBox107_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox40.Visible = True Then
                ListBox40.Visible = False
            ElseIf ListBox40.Visible = True Then
                ListBox40.Visible = False
            End If
            TextBox107.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same resolution as TextBox16_Leave, applied to TextBox35 and ListBox35. A single match is
    ''' stored in bas40.
    ''' </summary>
    Private Sub TextBox35_Leave(sender As Object, e As EventArgs) Handles TextBox35.Leave
        Try
            Dim yra As String
            Dim da As New DataSet
            Dim com As String = TextBox35.Text.Trim
            ListBox35.Items.Clear()
            If com = "" And ListBox35.Visible = False Then Exit Sub
            yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

            Dim da1 As New SqlDataAdapter(yra, CSUD)
            da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
            da = New DataSet
            da1.Fill(da)
            Dim fgb = da.Tables(0).Rows.Count - 1
            If fgb < 0 Then
                ListBox35.Visible = False
                Me.TextBox35.Select()
                TextBox35.Focus()
                TextBox35.SelectAll()
            ElseIf fgb = "0" Then
                data_row = da.Tables(0).Rows(fgb)
                TextBox35.Text = data_row.Item("acom")
                bas40 = data_row.Item("acom")
                ListBox35.Visible = False
            ElseIf fgb > "0" Then
                For a = 0 To fgb
                    data_row = da.Tables(0).Rows(a)
                    ListBox35.Items.Add(data_row.Item("acom"))
                Next
                ListBox35.Visible = True
                ListBox35.BringToFront()
                ListBox35.Select()
            End If
        Catch ex As Exception
            ' This title code is shared with TextBox169_Leave and TextBox102_Leave, so the message
            ' alone does not identify which box failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2269")
        End Try
    End Sub

    ''' <summary>
    ''' Key handling for TextBox35: Enter resolves through TextBox35_Leave, and Escape hides
    ''' ListBox35 and empties the box.
    ''' </summary>
    Private Sub TextBox35_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox35.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox35_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox35.Visible = True Then
                ListBox35.Visible = False
            ElseIf ListBox35.Visible = True Then
                ListBox35.Visible = False
            End If
            TextBox35.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Uses the same two-stage search as TextBox107_TextChanged: an exact-match check first, then
    ''' the LIKE search.
    ''' </summary>
    Private Sub TextBox35_TextChanged(sender As Object, e As EventArgs) Handles TextBox35.TextChanged
        If nfff = "0" Then
            Try
                Dim yra As String
                Dim da As New DataSet
                Dim com As String = TextBox35.Text.Trim
                If com.Length < "0" Then
                    ListBox35.Visible = False
                    Exit Sub
                Else
                    yra = "select * from treetable where acom = @com AND aend = '1' AND cchek = '0' OR acom = @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim dat As New SqlDataAdapter(yra, CSUD)
                    dat.SelectCommand.Parameters.AddWithValue("@com", com)
                    da = New DataSet
                    dat.Fill(da)
                    Dim fgb = da.Tables(0).Rows.Count - 1
                    If fgb = 0 Then
                        ListBox35.Visible = False
                        Exit Sub
                    End If
                    ' The list is cleared here rather than at the start, so the exact-match exit
                    ' above leaves ListBox35's previous items in place while the list is hidden.
                    ListBox35.Items.Clear()
                    If com = "" Then
                        ListBox35.Visible = False
                    Else
                        yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

                        Dim da1 As New SqlDataAdapter(yra, CSUD)
                        da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
                        da = New DataSet
                        da1.Fill(da)
                        fgb = da.Tables(0).Rows.Count - 1
                        If fgb < 0 Then
                            TextBox35.Focus()
                            TextBox35.SelectionStart = TextBox35.Text.Length
                            TextBox35.SelectionLength = "0"
                            ListBox35.Visible = False
                        ElseIf fgb = "0" Then
                            data_row = da.Tables(0).Rows(fgb)
                            ListBox35.Items.Add(data_row.Item("acom"))
                            ListBox35.Visible = True
                            ListBox35.BringToFront()
                        ElseIf fgb > "0" Then
                            For a = 0 To fgb
                                data_row = da.Tables(0).Rows(a)
                                ListBox35.Items.Add(data_row.Item("acom"))
                            Next
                            ListBox35.Visible = True
                            ListBox35.BringToFront()
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2268")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Leave resolution for TextBox169 and ListBox21. A single match completes the text and is
    ''' stored in bas39.
    ''' </summary>
    Private Sub TextBox169_Leave(sender As Object, e As EventArgs) Handles TextBox169.Leave
        Try
            Dim yra As String
            Dim da As New DataSet
            Dim com As String = TextBox169.Text.Trim
            ListBox21.Items.Clear()
            If com = "" And ListBox21.Visible = False Then Exit Sub
            yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

            Dim da1 As New SqlDataAdapter(yra, CSUD)
            da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
            da = New DataSet
            da1.Fill(da)
            Dim fgb = da.Tables(0).Rows.Count - 1
            If fgb < 0 Then
                ListBox21.Visible = False
                Me.TextBox169.Select()
                TextBox169.Focus()
                TextBox169.SelectAll()
            ElseIf fgb = "0" Then
                data_row = da.Tables(0).Rows(fgb)
                TextBox169.Text = data_row.Item("acom")
                bas39 = data_row.Item("acom")
                ListBox21.Visible = False
            ElseIf fgb > "0" Then
                For a = 0 To fgb
                    data_row = da.Tables(0).Rows(a)
                    ListBox21.Items.Add(data_row.Item("acom"))
                Next
                ListBox21.Visible = True
                ListBox21.BringToFront()
                ListBox21.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2269")
        End Try
    End Sub

    ''' <summary>
    ''' Enter resolves through TextBox169_Leave, and Escape hides ListBox21 and clears TextBox169.
    ''' </summary>
    Private Sub TextBox169_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox169.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox169_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox21.Visible = True Then
                ListBox21.Visible = False
            ElseIf ListBox21.Visible = True Then
                ListBox21.Visible = False
            End If
            TextBox169.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Variant of the two-stage search. Empty text is caught up front by the Length &lt; 1 test, so
    ''' no query runs. After the exact check, the LIKE search needs no empty test because the text
    ''' is known to be non-empty.
    ''' </summary>
    Private Sub TextBox169_TextChanged(sender As Object, e As EventArgs) Handles TextBox169.TextChanged
        If nfff = "0" Then
            Try
                Dim yra As String
                Dim da As New DataSet
                Dim com As String = TextBox169.Text.Trim
                ListBox21.Items.Clear()
                If com.Length < "1" Then
                    ListBox21.Items.Clear()
                    ListBox21.Visible = False
                Else
                    yra = "select * from treetable where acom = @com AND aend = '1' AND cchek = '0' OR acom = @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim dat As New SqlDataAdapter(yra, CSUD)
                    dat.SelectCommand.Parameters.AddWithValue("@com", com)
                    da = New DataSet
                    dat.Fill(da)
                    Dim fgb = da.Tables(0).Rows.Count - 1
                    ' One exact match clears and hides ListBox21, so a fully typed value shows no
                    ' suggestions.
                    If fgb = 0 Then
                        ListBox21.Items.Clear()
                        ListBox21.Visible = False
                        Exit Sub
                    End If
                    yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim da1 As New SqlDataAdapter(yra, CSUD)
                    da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
                    da = New DataSet
                    da1.Fill(da)
                    fgb = da.Tables(0).Rows.Count - 1
                    If fgb < 0 Then
                        TextBox169.Focus()
                        TextBox169.SelectionStart = TextBox169.Text.Length
                        TextBox169.SelectionLength = "0"
                        ListBox21.Visible = False
                    ElseIf fgb >= "0" Then
                        For a = 0 To fgb
                            data_row = da.Tables(0).Rows(a)
                            ListBox21.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox21.Visible = True
                        ListBox21.BringToFront()
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2268")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Leave resolution for TextBox102 and ListBox37. A single match completes the text and is
    ''' stored in bas186.
    ''' </summary>
    Private Sub TextBox102_Leave(sender As Object, e As EventArgs) Handles TextBox102.Leave
        Try
            Dim yra As String
            Dim da As New DataSet
            Dim com As String = TextBox102.Text.Trim
            ListBox37.Items.Clear()
            If com = "" And ListBox37.Visible = False Then Exit Sub
            yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

            Dim da1 As New SqlDataAdapter(yra, CSUD)
            da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
            da = New DataSet
            da1.Fill(da)
            Dim fgb = da.Tables(0).Rows.Count - 1
            If fgb < 0 Then
                ListBox37.Visible = False
                Me.TextBox102.Select()
                TextBox102.Focus()
                TextBox102.SelectAll()
            ElseIf fgb = "0" Then
                data_row = da.Tables(0).Rows(fgb)
                TextBox102.Text = data_row.Item("acom")
                bas186 = data_row.Item("acom")
                ListBox37.Visible = False
            ElseIf fgb > "0" Then
                For a = 0 To fgb
                    data_row = da.Tables(0).Rows(a)
                    ListBox37.Items.Add(data_row.Item("acom"))
                Next
                ListBox37.Visible = True
                ListBox37.BringToFront()
                ListBox37.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2269")
        End Try
    End Sub

    ''' <summary>
    ''' Enter resolves through TextBox102_Leave, and Escape hides ListBox37 and clears TextBox102.
    ''' </summary>
    Private Sub TextBox102_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox102.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox102_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox37.Visible = True Then
                ListBox37.Visible = False
            ElseIf ListBox37.Visible = True Then
                ListBox37.Visible = False
            End If
            TextBox102.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same two-stage search as TextBox107_TextChanged, driving ListBox37, with the list cleared
    ''' before the exact check.
    ''' </summary>
    Private Sub TextBox102_TextChanged(sender As Object, e As EventArgs) Handles TextBox102.TextChanged
        If nfff = "0" Then
            Try
                Dim yra As String
                Dim da As New DataSet
                Dim com As String = TextBox102.Text.Trim
                ListBox37.Items.Clear()
                If com.Length < "0" Then
                    ListBox37.Visible = False
                    Exit Sub
                Else
                    yra = "select * from treetable where acom = @com AND aend = '1' AND cchek = '0' OR acom = @com AND aend = '1' AND cchek = '1' order by aname asc"

                    Dim dat As New SqlDataAdapter(yra, CSUD)
                    dat.SelectCommand.Parameters.AddWithValue("@com", com)
                    da = New DataSet
                    dat.Fill(da)
                    Dim fgb = da.Tables(0).Rows.Count - 1
                    ' One exact acom match hides ListBox37 and skips the LIKE query.
                    If fgb = 0 Then
                        ListBox37.Visible = False
                        Exit Sub
                    End If
                    If com = "" Then
                        ListBox37.Visible = False
                    Else
                        yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

                        Dim da1 As New SqlDataAdapter(yra, CSUD)
                        da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
                        da = New DataSet
                        da1.Fill(da)
                        fgb = da.Tables(0).Rows.Count - 1
                        If fgb < 0 Then
                            TextBox102.Focus()
                            TextBox102.SelectionStart = TextBox102.Text.Length
                            TextBox102.SelectionLength = "0"
                            ListBox37.Visible = False
                        ElseIf fgb = "0" Then
                            data_row = da.Tables(0).Rows(fgb)
                            ListBox37.Items.Add(data_row.Item("acom"))
                            ListBox37.Visible = True
                            ListBox37.BringToFront()
                        ElseIf fgb > "0" Then
                            For a = 0 To fgb
                                data_row = da.Tables(0).Rows(a)
                                ListBox37.Items.Add(data_row.Item("acom"))
                            Next
                            ListBox37.Visible = True
                            ListBox37.BringToFront()
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2268")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Leave resolution for TextBox107 and ListBox40, which is also called from TextBox107_KeyPress
    ''' when Enter is pressed. A single match is stored in bas162.
    ''' </summary>
    Private Sub TextBox107_Leave(sender As Object, e As EventArgs) Handles TextBox107.Leave
        Try
            Dim yra As String
            Dim da As New DataSet
            Dim com As String = TextBox107.Text.Trim
            ListBox40.Items.Clear()
            If com = "" And ListBox40.Visible = False Then Exit Sub
            yra = "select * from treetable where acom like @com AND aend = '1' AND cchek = '0' OR acom like @com AND aend = '1' AND cchek = '1' order by aname asc"

            Dim da1 As New SqlDataAdapter(yra, CSUD)
            da1.SelectCommand.Parameters.AddWithValue("@com", "%" & com & "%")
            da = New DataSet
            da1.Fill(da)
            Dim fgb = da.Tables(0).Rows.Count - 1
            ' No LIKE match keeps focus in TextBox107 with its text selected, so leaving the box
            ' with an unknown value is undone.
            If fgb < 0 Then
                ListBox40.Visible = False
                Me.TextBox107.Select()
                TextBox107.Focus()
                TextBox107.SelectAll()
            ElseIf fgb = "0" Then
                data_row = da.Tables(0).Rows(fgb)
                TextBox107.Text = data_row.Item("acom")
                bas162 = data_row.Item("acom")
                ListBox40.Visible = False
            ElseIf fgb > "0" Then
                For a = 0 To fgb
                    data_row = da.Tables(0).Rows(a)
                    ListBox40.Items.Add(data_row.Item("acom"))
                Next
                ListBox40.Visible = True
                ListBox40.BringToFront()
                ListBox40.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub
#End Region
End Class
