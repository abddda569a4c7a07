' Supplies type-ahead lookup for several text boxes on Form72, each matched to its own pop-up
' ListBox, by running a parameterised LIKE search against treetable's acom column. When a text box
' is left or Enter is pressed, a single match is copied straight into the box and into a variable
' such as paybox or bas37, and several matches fill the list for the user to pick from. Picking
' from a list copies the choice back into the box and the same variable. The nfff flag is raised
' around that copy, and TextBox77_TextChanged searches only while nfff is "0". Label click
' handlers fill lists with every row of a category, reusing shared variables such as query1,
' data_set1, k and data_row.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Live search for TextBox77: each edit reruns the query and refreshes ListBox36 with the
    ''' candidates, but never writes into the text box itself or into bas93.
    ''' </summary>
    Private Sub TextBox77_TextChanged(sender As Object, e As EventArgs)
        ' nfff is "1" only while ListBox36_DoubleClick assigns TextBox77.Text, so the text change
        ' caused by picking an item does not trigger another search and reopen the list.
        If nfff = "0" Then
            Try
                Dim tt As String
                Dim data_set As New DataSet
                Dim txtname As String = TextBox77.Text.Trim
                ' The list is emptied before the query, so an error or empty input leaves no stale
                ' candidates behind.
                ListBox36.Items.Clear()
                If txtname <> "" Then
                    ' Because AND binds tighter than OR, this matches rows whose acom contains the
                    ' text and whose aend is '1' and whose cchek is '0' or '1', sorted by aname.
                    tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                    ' The input is passed as a parameter wrapped in wildcards, so typing "ab"
                    ' searches for "%ab%" and quotes in the text cannot alter the SQL.
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                    data_set = New DataSet
                    data_adapter1.Fill(data_set)
                    ' i is the index of the last row: 3 matches give i = 2, 1 match gives 0, and
                    ' no match gives -1, which chooses the case below.
                    Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                    Select Case i
                        ' On no match the list is hidden and the caret goes to the end of the text
                        ' with nothing selected, so typing continues without overwriting.
                        Case Is < 0
                            TextBox77.Focus()
                            TextBox77.SelectionStart = TextBox77.Text.Length
                            TextBox77.SelectionLength = "0"
                            ListBox36.Visible = False
                        ' The string "0" is implicitly converted to the integer 0. Unlike the
                        ' Leave handlers, a single match is only listed here and is not copied
                        ' into the box.
                        Case "0"
                            data_row = data_set.Tables(0).Rows(i)
                            ListBox36.Items.Add(data_row.Item("acom"))
                            ListBox36.Visible = True
                            ListBox36.BringToFront()
                        Case Is > "0"
                            For j As Integer = "0" To i
                                data_row = data_set.Tables(0).Rows(j)
                                ListBox36.Items.Add(data_row.Item("acom"))
                            Next
                            ListBox36.Visible = True
                            ListBox36.BringToFront()
                    End Select
                Else
                    ' Clearing the box hides the list; no query runs for empty input.
                    ListBox36.Visible = False
                End If
            Catch exception As Exception
                ' Any failure, such as a connection or query error, is shown in a message box, and
                ' the list stays cleared.
                MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A2767")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the same lookup as leaving the box; the KeyPressEventArgs is passed as the
    ''' EventArgs parameter.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox7_Leave(sender, e)
        End If
        ' Escape hides the candidate list if it is shown and empties the text box. Both branches
        ' check the same condition, so only the first can run.
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox7.Visible = True Then
                ListBox7.Visible = False
            ElseIf ListBox7.Visible = True Then
                ListBox7.Visible = False
            End If
            TextBox7.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same Enter and Escape handling as TextBox7, applied to TextBox216 and ListBox9.
    ''' </summary>
    Private Sub TextBox216_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox216.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox216_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox9.Visible = True Then
                ListBox9.Visible = False
            End If
            TextBox216.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same Enter and Escape handling, applied to TextBox276 and ListBox38.
    ''' </summary>
    Private Sub TextBox276_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox276.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox276_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox38.Visible = True Then
                ListBox38.Visible = False
            ElseIf ListBox38.Visible = True Then
                ListBox38.Visible = False
            End If
            TextBox276.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same Enter and Escape handling, applied to TextBox226 and ListBox27.
    ''' </summary>
    Private Sub TextBox226_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox226.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox226_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox27.Visible = True Then
                ListBox27.Visible = False
            ElseIf ListBox27.Visible = True Then
                ListBox27.Visible = False
            End If
            TextBox226.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same Enter and Escape handling, applied to TextBox77 and ListBox36, with Enter calling
    ''' TextBox77_Leave.
    ''' </summary>
    Private Sub TextBox77_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox77.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox77_Leave(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox36.Visible = True Then
                ListBox36.Visible = False
            ElseIf ListBox36.Visible = True Then
                ListBox36.Visible = False
            End If
            TextBox77.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves the text in TextBox7 to an acom value: an exact single hit is accepted at once, and
    ''' several hits open ListBox7 so the user can choose. The result ends up in paybox, either here
    ''' or in ListBox7_DoubleClick.
    ''' </summary>
    Private Sub TextBox7_Leave(sender As Object, e As EventArgs) Handles TextBox7.Leave
        Try
            Dim tt As String
            Dim data_set As New DataSet
            Dim txtname As String = TextBox7.Text.Trim
            ' The list is cleared before the early return, so leaving an empty box also discards
            ' old candidates.
            ListBox7.Items.Clear()
            ' The query is skipped only when the box is empty and the list is hidden. With empty
            ' text and a visible list, the pattern becomes "%%" and every qualifying row is
            ' listed.
            If txtname = "" And ListBox7.Visible = False Then
                Return
            Else
                tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                data_set = New DataSet
                data_adapter1.Fill(data_set)
                ' Example: "co" matching 4 rows gives i = 3, so the loop below adds rows 0 through
                ' 3 in aname order.
                Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                Select Case i
                    ' With no match, focus stays in TextBox7 with all text selected, so the next
                    ' keystroke replaces the failed entry.
                    Case Is < 0
                        ListBox7.Visible = False
                        TextBox7.Select()
                        TextBox7.Focus()
                        TextBox7.SelectAll()
                    ' A single match replaces the typed fragment with the full acom value and
                    ' records it in paybox; for example, "ab" becomes the one matching name.
                    Case "0"
                        data_row = data_set.Tables(0).Rows(i)
                        TextBox7.Text = data_row.Item("acom")
                        paybox = data_row.Item("acom")
                        ListBox7.Visible = False
                    ' Several matches go to ListBox7; the user confirms one through
                    ' ListBox7_DoubleClick or by pressing Enter in the list.
                    Case Is > "0"
                        For j As Integer = "0" To i
                            data_row = data_set.Tables(0).Rows(j)
                            ListBox7.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox7.Visible = True
                        ListBox7.BringToFront()
                        ' Moving focus into the list raises ListBox7_Enter, which preselects the
                        ' first item so that Enter alone picks it.
                        ListBox7.Select()
                End Select
            End If
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as TextBox7_Leave, for TextBox216 and ListBox9, with a single match stored in
    ''' bas37.
    ''' </summary>
    Private Sub TextBox216_Leave(sender As Object, e As EventArgs) Handles TextBox216.Leave
        Try
            Dim tt As String
            Dim data_set As New DataSet
            Dim txtname As String = TextBox216.Text.Trim
            ListBox9.Items.Clear()
            If txtname = "" And ListBox9.Visible = False Then
                Return
            Else
                tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                data_set = New DataSet
                data_adapter1.Fill(data_set)
                Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                Select Case i
                    Case Is < 0
                        ListBox9.Visible = False
                        TextBox216.Select()
                        TextBox216.Focus()
                        TextBox216.SelectAll()
                    Case "0"
                        data_row = data_set.Tables(0).Rows(i)
                        TextBox216.Text = data_row.Item("acom")
                        ' bas37 receives the chosen acom here or in ListBox9_DoubleClick.
                        bas37 = data_row.Item("acom")
                        ListBox9.Visible = False
                    Case Is > "0"
                        For j As Integer = "0" To i
                            data_row = data_set.Tables(0).Rows(j)
                            ListBox9.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox9.Visible = True
                        ListBox9.BringToFront()
                        ListBox9.Select()
                End Select
            End If
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A4837")
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as TextBox7_Leave, for TextBox276 and ListBox38, with a single match stored in
    ''' bas40.
    ''' </summary>
    Private Sub TextBox276_Leave(sender As Object, e As EventArgs) Handles TextBox276.Leave
        Try
            Dim tt As String
            Dim data_set As New DataSet
            Dim txtname As String = TextBox276.Text.Trim
            ListBox38.Items.Clear()
            If txtname = "" And ListBox38.Visible = False Then
                Return
            Else
                tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                data_set = New DataSet
                data_adapter1.Fill(data_set)
                Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                Select Case i
                    Case Is < 0
                        ListBox38.Visible = False
                        TextBox276.Select()
                        TextBox276.Focus()
                        TextBox276.SelectAll()
                    Case "0"
                        data_row = data_set.Tables(0).Rows(i)
                        TextBox276.Text = data_row.Item("acom")
                        bas40 = data_row.Item("acom")
                        ListBox38.Visible = False
                    Case Is > "0"
                        For j As Integer = "0" To i
                            data_row = data_set.Tables(0).Rows(j)
                            ListBox38.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox38.Visible = True
                        ListBox38.BringToFront()
                        ListBox38.Select()
                End Select
            End If
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A5232")
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as TextBox7_Leave, for TextBox226 and ListBox27, with a single match stored in
    ''' bas487.
    ''' </summary>
    Private Sub TextBox226_Leave(sender As Object, e As EventArgs) Handles TextBox226.Leave
        Try
            Dim tt As String
            Dim data_set As New DataSet
            Dim txtname As String = TextBox226.Text.Trim
            ListBox27.Items.Clear()
            If txtname = "" And ListBox27.Visible = False Then
                Return
            Else
                tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                data_set = New DataSet
                data_adapter1.Fill(data_set)
                Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                Select Case i
                    Case Is < 0
                        ListBox27.Visible = False
                        TextBox226.Select()
                        TextBox226.Focus()
                        TextBox226.SelectAll()
                    Case "0"
                        data_row = data_set.Tables(0).Rows(i)
                        TextBox226.Text = data_row.Item("acom")
                        bas487 = data_row.Item("acom")
                        ListBox27.Visible = False
                    Case Is > "0"
                        For j As Integer = "0" To i
                            data_row = data_set.Tables(0).Rows(j)
                            ListBox27.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox27.Visible = True
                        ListBox27.BringToFront()
                        ListBox27.Select()
                End Select
            End If
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A5033")
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as TextBox7_Leave, for TextBox77 and ListBox36, with a single match stored in
    ''' bas93; TextBox77_KeyPress calls it on Enter.
    ''' </summary>
    Private Sub TextBox77_Leave(sender As Object, e As EventArgs)
        Try
            Dim tt As String
            Dim data_set As New DataSet
            Dim txtname As String = TextBox77.Text.Trim
            ListBox36.Items.Clear()
            ' With empty text and a visible ListBox36, for example one opened by
            ' TextBox77_TextChanged, the "%%" query still runs and fills the list.
            If txtname = "" And ListBox36.Visible = False Then
                Return
            Else
                tt = "select * from treetable where acom like @txtname AND aend = '1' AND cchek = '0' OR acom like @txtname AND aend = '1' AND cchek = '1' order by aname asc"
                Dim data_adapter1 As New SqlDataAdapter(tt, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@txtname", "%" & txtname & "%")
                data_set = New DataSet
                data_adapter1.Fill(data_set)
                Dim i As Integer = data_set.Tables(0).Rows.Count - 1
                Select Case i
                    Case Is < 0
                        ListBox36.Visible = False
                        TextBox77.Select()
                        TextBox77.Focus()
                        TextBox77.SelectAll()
                    Case "0"
                        data_row = data_set.Tables(0).Rows(i)
                        TextBox77.Text = data_row.Item("acom")
                        bas93 = data_row.Item("acom")
                        ListBox36.Visible = False
                    Case Is > "0"
                        For j As Integer = "0" To i
                            data_row = data_set.Tables(0).Rows(j)
                            ListBox36.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox36.Visible = True
                        ListBox36.BringToFront()
                        ListBox36.Select()
                End Select
            End If
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A2766")
        End Try
    End Sub

    ''' <summary>
    ''' Accepts the highlighted candidate: the text box and paybox receive the same value, and the
    ''' list closes. ListBox7_KeyPress also calls it on Enter.
    ''' </summary>
    Private Sub ListBox7_DoubleClick(sender As Object, e As EventArgs) Handles ListBox7.DoubleClick
        ' nfff is raised only for the assignment below and then lowered, which marks the text
        ' change as a programmatic one for the TextChanged search.
        nfff = "1"
        TextBox7.Text = ListBox7.SelectedItem
        paybox = ListBox7.SelectedItem
        ListBox7.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselecting item 0 on entry means SelectedItem is set before Enter or a double-click reads
    ''' it. An empty list is left alone, because SetSelected(0) would fail on it.
    ''' </summary>
    Private Sub ListBox7_Enter(sender As Object, e As EventArgs) Handles ListBox7.Enter
        If ListBox7.Items.Count >= 1 Then
            ListBox7.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter behaves like a double-click. Escape closes the list without choosing and returns to
    ''' TextBox7 with its text selected for retyping.
    ''' </summary>
    Private Sub ListBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox7.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox7_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox7.Visible = False
            TextBox7.Focus()
            TextBox7.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same selection logic as ListBox7_DoubleClick, writing to TextBox216 and bas37.
    ''' </summary>
    Private Sub ListBox9_DoubleClick(sender As Object, e As EventArgs) Handles ListBox9.DoubleClick
        nfff = "1"
        TextBox216.Text = ListBox9.SelectedItem
        bas37 = ListBox9.SelectedItem
        ListBox9.Visible = False
        nfff = "0"
    End Sub
    Private Sub ListBox9_Enter(sender As Object, e As EventArgs) Handles ListBox9.Enter
        If ListBox9.Items.Count >= 1 Then
            ListBox9.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox9.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox9_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox9.Visible = False
            TextBox216.Focus()
            TextBox216.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same selection logic, writing to TextBox276 and bas40.
    ''' </summary>
    Private Sub ListBox38_DoubleClick(sender As Object, e As EventArgs) Handles ListBox38.DoubleClick
        nfff = "1"
        TextBox276.Text = ListBox38.SelectedItem
        bas40 = ListBox38.SelectedItem
        ListBox38.Visible = False
        nfff = "0"
    End Sub
    Private Sub ListBox38_Enter(sender As Object, e As EventArgs) Handles ListBox38.Enter
        If ListBox38.Items.Count >= 1 Then
            ListBox38.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox38_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox38.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox38_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox38.Visible = False
            TextBox276.Focus()
            TextBox276.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same selection logic, writing to TextBox226 and bas487.
    ''' </summary>
    Private Sub ListBox27_DoubleClick(sender As Object, e As EventArgs) Handles ListBox27.DoubleClick
        nfff = "1"
        TextBox226.Text = ListBox27.SelectedItem
        bas487 = ListBox27.SelectedItem
        ListBox27.Visible = False
        nfff = "0"
    End Sub
    Private Sub ListBox27_Enter(sender As Object, e As EventArgs) Handles ListBox27.Enter
        If ListBox27.Items.Count >= 1 Then
            ListBox27.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox27_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox27.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox27_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox27.Visible = False
            TextBox226.Focus()
            TextBox226.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same selection logic, writing to TextBox77 and bas93; ListBox36_KeyPress calls it on Enter.
    ''' Because nfff is "1" during the assignment, TextBox77_TextChanged does not search again.
    ''' </summary>
    Private Sub ListBox36_DoubleClick(sender As Object, e As EventArgs)
        nfff = "1"
        TextBox77.Text = ListBox36.SelectedItem
        bas93 = ListBox36.SelectedItem
        ListBox36.Visible = False
        nfff = "0"
    End Sub
    Private Sub ListBox36_Enter(sender As Object, e As EventArgs) Handles ListBox36.Enter
        If ListBox36.Items.Count >= 1 Then
            ListBox36.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox36_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox36.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox36_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox36.Visible = False
            TextBox77.Focus()
            TextBox77.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Lists every treetable row with aend '3' and cchek '0' in ListBox13 without any text filter,
    ''' then returns focus to TextBox9. There is no Catch, so a failed query propagates out of the
    ''' click handler.
    ''' </summary>
    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click
        ListBox13.Items.Clear()
        query1 = ("select * from treetable where aend = '3' AND cchek = '0' order by aname asc")
        ' query1, data_adapter1, data_set1, k and data_row are shared variables; each call
        ' overwrites them, so their values reflect only the most recent label click.
        data_adapter1 = New SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        k = data_set1.Tables(0).Rows.Count - 1
        ListBox13.Items.Clear()
        ' With no rows, k is -1 and the loop body never runs, so ListBox13 stays empty and keeps
        ' whatever visibility it had before.
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ListBox13.Items.Add(data_row.Item("acom"))
            ListBox13.Visible = True
            ListBox13.BringToFront()
        Next
        ' The caret is placed at the end of TextBox9 with no selection, so the existing text is
        ' kept while the list is shown.
        TextBox9.Focus()
        TextBox9.SelectionStart = TextBox9.Text.Length
        TextBox9.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Same full category listing as Label30_Click, filling ListBox12 and focusing TextBox21.
    ''' </summary>
    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        ListBox12.Items.Clear()
        query1 = ("select * from treetable where aend = '3' AND cchek = '0' order by aname asc")
        data_adapter1 = New SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        k = data_set1.Tables(0).Rows.Count - 1
        ListBox12.Items.Clear()
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ListBox12.Items.Add(data_row.Item("acom"))
            ListBox12.Visible = True
            ListBox12.BringToFront()
        Next
        TextBox21.Focus()
        TextBox21.SelectionStart = TextBox21.Text.Length
        TextBox21.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Same full category listing as Label30_Click, filling ListBox11 and focusing TextBox8.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click
        ListBox11.Items.Clear()
        query1 = ("select * from treetable where aend = '3' AND cchek = '0' order by aname asc")
        data_adapter1 = New SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        k = data_set1.Tables(0).Rows.Count - 1
        ListBox11.Items.Clear()
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ListBox11.Items.Add(data_row.Item("acom"))
            ListBox11.Visible = True
            ListBox11.BringToFront()
        Next
        TextBox8.Focus()
        TextBox8.SelectionStart = TextBox8.Text.Length
        TextBox8.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Shows every aend '1' row in ListBox9 with no text filter, so the user can pick for
    ''' TextBox216 through ListBox9_DoubleClick. Errors are caught and shown.
    ''' </summary>
    Private Sub Label262_Click(sender As Object, e As EventArgs) Handles Label262.Click
        Try
            ListBox9.Items.Clear()
            ' Same row set as the TextBox216 lookup, since aend is '1' and cchek is '0' or '1',
            ' but without the acom LIKE filter.
            query1 = ("select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc")
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox9.Items.Add(data_row.Item("acom"))
                ListBox9.Visible = True
                ListBox9.BringToFront()
            Next
            TextBox216.Focus()
            TextBox216.SelectionStart = TextBox216.Text.Length
            TextBox216.SelectionLength = "0"
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A5233")
        End Try
    End Sub

    ''' <summary>
    ''' Shows every aend '1' row in ListBox38 for TextBox276 in the same way as Label262_Click, with
    ''' errors caught and shown.
    ''' </summary>
    Private Sub Label287_Click(sender As Object, e As EventArgs) Handles Label287.Click
        Try
            ListBox38.Items.Clear()
            query1 = ("select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc")
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox38.Items.Add(data_row.Item("acom"))
                ListBox38.Visible = True
                ListBox38.BringToFront()
            Next
            TextBox276.Focus()
            TextBox276.SelectionStart = TextBox276.Text.Length
            TextBox276.SelectionLength = "0"
        Catch exception As Exception
            MsgBox(exception.Message, MsgBoxStyle.Exclamation, "DorroRio - A5232")
        End Try
    End Sub

End Class
