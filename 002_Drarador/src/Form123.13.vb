' Provides two autocomplete lookups over the acom column of treetable. TextBox69 with ListBox9
' searches rows whose aend is '3' or '2', and TextBox70 with ListBox10 searches rows whose aend is
' '1' or '2', each limited to cchek 0 or 1. Typing runs an exact-match query first; unless that
' finds exactly one row, a substring query fills the list, and the labels either rerun that search
' or list every row. Picking from ListBox10 writes the item back with nfff1 set to 1 so the
' TextChanged handlers skip their search, and leaving TextBox70 can complete its text and copy a
' single match to Module1.selbox. The handlers share form-level query strings, adapters, row
' counts (kk1, kk2) and rows, and each handler fills them fresh before reading them.
Imports System.Data.SqlClient
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once while nfff1 is nonzero, which ListBox10_DoubleClick sets around its own
    ''' write to TextBox70.
    ''' </summary>
    Private Sub TextBox69_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox69.TextChanged
        If nfff1 <> 0 Then
            Exit Sub
        End If
        Try
            Dim dataSet2 As DataSet = New DataSet
            Dim selbox As String
            selbox = TextBox69.Text.Trim
            ' The list is emptied on every pass, so no earlier result survives a new keystroke,
            ' including one that clears the box.
            ListBox9.Items.Clear()
            If selbox <> "" Then
                ' AND binds tighter than OR, so the four clauses mean that acom equals the text,
                ' aend is '3' or '2', and cchek is 0 or 1.
                strSQL2 = "select * from treetable where acom = @selbox AND aend = '3' AND cchek = 0 or acom = @selbox" _
                & " AND aend = '2' AND cchek = 0 OR acom = @selbox" _
                & " AND aend = '3' AND cchek = 1 or acom = @selbox" _
                & " AND aend = '2' AND cchek = 1 order by aname asc"
                Dim data_adapter2 As New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@selbox", selbox)
                dataSet2 = New DataSet
                data_adapter2.Fill(dataSet2)
                ' kk2 is the last row index, which is count minus one: one exact match gives 0,
                ' none gives -1, and three give 2.
                kk2 = dataSet2.Tables(0).Rows.Count - 1
                ' Exactly one exact match is taken as a finished entry, so the list is hidden and
                ' no substring search runs; zero or several exact matches fall through to the
                ' substring search.
                If kk2 = 0 Then
                    ListBox9.Visible = 0
                    Exit Sub
                Else
                    ' Runs a substring search with the same aend and cchek filter. For text 'ab'
                    ' with rows 'abc' and 'xab' and no exact 'ab', kk2 becomes 1 and both names
                    ' are listed in aname order.
                    strSQL2 = "select * from treetable where acom like '%' + @selbox + '%' AND aend = '3' AND cchek = 0 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 0 OR acom like '%' + @selbox" _
                    & " + '%' AND aend = '3' AND cchek = 1 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 1 order by aname asc"
                    Dim data_adapter1 As New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@selbox", selbox)
                    dataSet2 = New DataSet
                    data_adapter1.Fill(dataSet2)
                    kk2 = dataSet2.Tables(0).Rows.Count - 1
                    ' With no substring match, the caret goes back to the end of TextBox69 so
                    ' typing can continue, and the empty list stays hidden.
                    If kk2 < 0 Then
                        TextBox69.Focus()
                        TextBox69.SelectionStart = TextBox69.Text.Length
                        TextBox69.SelectionLength = 0
                        ListBox9.Visible = 0
                    Else
                        If kk2 = 0 Then
                            data_row2 = dataSet2.Tables(0).Rows(kk2)
                            ListBox9.Items.Add(data_row2("acom"))
                            ListBox9.Visible = 1
                            ListBox9.BringToFront()
                        Else
                            If kk2 > 0 Then
                                For zz = 0 To kk2
                                    data_row2 = dataSet2.Tables(0).Rows(zz)
                                    ListBox9.Items.Add(data_row2("acom"))
                                Next
                                ListBox9.Visible = 1
                                ListBox9.BringToFront()
                            End If
                        End If
                    End If
                End If
            Else
                ListBox9.Visible = 0
            End If

        Catch ex As Exception
            ' Any query or connection failure is shown in a message box tagged A1336 instead of
            ' leaving the event handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")
        End Try
    End Sub

    Private Sub Label151_Click(sender As System.Object, e As System.EventArgs) Handles Label151.Click
        Dim zza As Integer
        ' With text, this reruns the live search. With no text, it lists every row with aend '3'
        ' or '2'.
        If TextBox69.Text.Trim <> "" Then
            TextBox69_TextChanged(sender, e)

        Else
            ListBox9.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 or aend = '2' AND cchek = 0 OR aend = '3' AND cchek = 1 OR aend = '2' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListBox9.Items.Clear()
            ' With no rows, kk1 is -1 and the loop body never runs, so ListBox9 is shown only when
            ' at least one row came back.
            For zza = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(zza)
                ListBox9.Items.Add(data_row1("acom"))
                ListBox9.Visible = 1
                ListBox9.BringToFront()
            Next
        End If
        ' Both branches end by putting focus back in TextBox69 with the caret after the text, so
        ' clicking the label does not break off typing.
        TextBox69.Focus()
        TextBox69.SelectionStart = TextBox69.Text.Length
        TextBox69.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' Copies the chosen entry into TextBox70. nfff1 is held at 1 during the write so
    ''' TextBox70_TextChanged skips its search and does not refill the list that is being closed.
    ''' </summary>
    Private Sub ListBox10_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListBox10.DoubleClick
        nfff1 = 1
        TextBox70.Text = ListBox10.SelectedItem
        ListBox10.Visible = 0
        nfff1 = 0
    End Sub

    Private Sub ListBox10_Enter(sender As System.Object, e As System.EventArgs) Handles ListBox10.Enter
        If ListBox10.Items.Count >= 1 Then
            ' Preselects the first entry when focus arrives, so pressing Enter at once accepts the
            ' top match through ListBox10_KeyPress.
            ListBox10.SetSelected(0, True)
        End If

    End Sub

    Private Sub ListBox10_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox10.KeyPress
        ' Enter (13) accepts the selection as a double-click would; Escape (27) hides the list and
        ' returns to TextBox70 with its text selected for retyping.
        If e.KeyChar = Chr(13) Then ListBox10_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then
            ListBox10.Visible = 0
            TextBox70.Focus()
            TextBox70.SelectAll()
        End If
    End Sub

    Private Sub TextBox70_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox70.KeyPress
        ' Enter runs the same lookup as leaving the box does, so a single match can be completed
        ' without moving focus away.
        If e.KeyChar = Chr(13) Then TextBox70_Leave(sender, e)
        If e.KeyChar = Chr(27) Then
            If ListBox10.Visible Then
                ListBox10.Visible = 0
            Else
                If ListBox10.Visible Then
                    ListBox10.Visible = 0
                End If
            End If
            ' While nfff1 is 0, clearing the text raises TextBox70_TextChanged, which on empty
            ' text also hides ListBox10.
            TextBox70.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resolves TextBox70 by a substring search over rows with aend '1' or '2' and cchek 0 or 1,
    ''' when focus leaves the box or Enter is pressed.
    ''' </summary>
    Private Sub TextBox70_Leave(sender As System.Object, e As System.EventArgs) Handles TextBox70.Leave
        Dim strSQL3 As String
        Try
            Dim dataSet222 As DataSet = New DataSet
            Dim selbox As String
            selbox = TextBox70.Text.Trim
            ListBox10.Items.Clear()
            ' The query also runs on empty text while ListBox9 is visible; the pattern is then
            ' '%%', which matches every row whose acom is not null.
            If selbox <> "" Or ListBox9.Visible Then
                strSQL3 = "select * from treetable where acom like '%' + @selbox + '%' AND aend = '1' AND cchek = 0 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 0 OR acom like '%' + @selbox" _
                    & " + '%' AND aend = '1' AND cchek = 1 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 1 order by aname asc"
                Dim data_adapter2 As New SqlDataAdapter(strSQL3, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@selbox", selbox)
                dataSet222 = New DataSet
                data_adapter2.Fill(dataSet222)
                kk2 = dataSet222.Tables(0).Rows.Count - 1
                ' With no match, focus stays in TextBox70 with its text selected, so the entry can
                ' be typed over.
                If kk2 < 0 Then
                    ListBox10.Visible = 0
                    TextBox70.Select()
                    TextBox70.Focus()
                    TextBox70.SelectAll()
                Else
                    ' A single match completes the box and puts the name in Module1.selbox. This
                    ' write is not wrapped in nfff1, so TextBox70_TextChanged then runs its
                    ' exact-match search on the completed text.
                    If kk2 = 0 Then
                        data_row2 = dataSet222.Tables(0).Rows(kk2)
                        TextBox70.Text = data_row2("acom")
                        Module1.selbox = data_row2("acom")
                        ListBox10.Visible = 0

                    Else
                        If kk2 > 0 Then
                            For zz = 0 To kk2
                                data_row2 = dataSet222.Tables(0).Rows(zz)
                                ListBox10.Items.Add(data_row2("acom"))

                            Next
                            ListBox10.Visible = 1
                            ListBox10.BringToFront()
                            ' With several matches, focus moves into ListBox10, whose Enter
                            ' handler then preselects the first one.
                            ListBox10.Select()
                        End If
                    End If
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5498")
        End Try

    End Sub

    ''' <summary>
    ''' Works like TextBox69_TextChanged but searches rows with aend '1' or '2', and it is skipped
    ''' while nfff1 is nonzero, as during ListBox10_DoubleClick.
    ''' </summary>
    Private Sub TextBox70_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox70.TextChanged
        If nfff1 <> 0 Then
            Exit Sub
        End If
        Try
            Dim dataSet23 As DataSet = New DataSet
            Dim selbox As String
            selbox = TextBox70.Text.Trim
            ListBox10.Items.Clear()
            If selbox <> "" Then
                strSQL2 = "select * from treetable where acom = @selbox AND aend = '1' AND cchek = 0 or acom = @selbox" _
                & " AND aend = '2' AND cchek = 0 OR acom = @selbox" _
                & " AND aend = '1' AND cchek = 1 or acom = @selbox" _
                & " AND aend = '2' AND cchek = 1 order by aname asc"
                Dim data_adapter2 As New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@selbox", selbox)
                dataSet23 = New DataSet
                data_adapter2.Fill(dataSet23)
                kk2 = dataSet23.Tables(0).Rows.Count - 1
                ' One exact match counts as complete and hides the list; none or several go on to
                ' the substring search below.
                If kk2 = 0 Then
                    ListBox10.Visible = 0
                    Exit Sub
                Else
                    strSQL2 = "select * from treetable where acom like '%' + @selbox + '%' AND aend = '1' AND cchek = 0 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 0 OR acom like '%' + @selbox" _
                    & " + '%' AND aend = '1' AND cchek = 1 or acom like '%' + @selbox" _
                    & " + '%' AND aend = '2' AND cchek = 1 order by aname asc"
                    Dim data_adapter1 As New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@selbox", selbox)
                    dataSet23 = New DataSet
                    data_adapter1.Fill(dataSet23)
                    kk2 = dataSet23.Tables(0).Rows.Count - 1
                    ' With no match, the caret returns to the end of TextBox70 and the list is
                    ' hidden; otherwise each acom is added in aname order and the list is raised
                    ' above the other controls.
                    If kk2 < 0 Then
                        TextBox70.Focus()
                        TextBox70.SelectionStart = TextBox70.Text.Length
                        TextBox70.SelectionLength = 0
                        ListBox10.Visible = 0
                    Else
                        If kk2 = 0 Then
                            data_row2 = dataSet23.Tables(0).Rows(kk2)
                            ListBox10.Items.Add(data_row2("acom"))
                            ListBox10.Visible = 1
                            ListBox10.BringToFront()
                        Else
                            If kk2 > 0 Then
                                For zz = 0 To kk2
                                    data_row2 = dataSet23.Tables(0).Rows(zz)
                                    ListBox10.Items.Add(data_row2("acom"))
                                Next
                                ListBox10.Visible = 1
                                ListBox10.BringToFront()
                            End If
                        End If
                    End If
                End If
            Else
                ListBox10.Visible = 0
            End If

        Catch ex As Exception
            ' Failures are reported in a message box tagged A5499 instead of leaving the event
            ' handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5499")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Label151_Click for TextBox70 and ListBox10: with text it reruns the live search, and
    ''' without text it lists every row with aend '1' or '2' and cchek 0 or 1.
    ''' </summary>
    Private Sub Label154_Click(sender As System.Object, e As System.EventArgs) Handles Label154.Click
        Dim zza As Integer
        If TextBox70.Text.Trim <> "" Then
            TextBox70_TextChanged(sender, e)

        Else
            ListBox10.Items.Clear()
            strSQL1 = "select * from treetable where aend = '1' AND cchek = 0 or aend = '2' AND cchek = 0 OR aend = '1' AND cchek = 1 OR aend = '2' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListBox10.Items.Clear()
            ' Zero rows make kk1 equal to -1, so nothing is added and ListBox10 keeps whatever
            ' visibility it had.
            For zza = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(zza)
                ListBox10.Items.Add(data_row1("acom"))
                ListBox10.Visible = 1
                ListBox10.BringToFront()
            Next
        End If
        ' Focus goes back to TextBox70 with the caret at the end of its text.
        TextBox70.Focus()
        TextBox70.SelectionStart = TextBox70.Text.Length
        TextBox70.SelectionLength = 0
    End Sub


End Class
