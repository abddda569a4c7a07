' Gives four text boxes type-ahead lookup against two tables. TextBox1 and TextBox3 search the
' acom column of treetable (rows with cchek = 1) and fill ListBox1 and ListBox9. TextBox2 and
' TextBox4 search the mcom column of treetable1, each with its own set of mchek values, and fill
' ListBox2 and ListBox10. Typing three or more trimmed characters runs a LIKE search, leaving a
' box either fills in a single match or shows the list of several, and the label clicks rerun a
' search with no length limit. Text in one box disables its partner (1 with 3, 2 with 4), Escape
' hides one open list per press in a fixed order, and Enter in a list passes on to that list's
' DoubleClick handler.
Imports System.Data.SqlClient
Partial Public Class Form15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Suggestion list for TextBox2, filled with mcom values from treetable1.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Suggestion list for TextBox1, filled with acom values from treetable.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Shared by the treetable searches and replaced on each one, so it holds only the most recent
    ''' query.
    ''' </summary>
    Private data_adapter As SqlDataAdapter
    ''' <summary>
    ''' Used only by delet_record1, as the holder of the connection it opens and closes.
    ''' </summary>
    Private oCmd As SqlCommand
    Private strSQL As String
    ''' <summary>
    ''' Row being read by whichever handler ran last. The Leave handlers take the single match from
    ''' it before writing that match back into a text box.
    ''' </summary>
    Private data_row As DataRow
    ''' <summary>
    ''' Row holder for the treetable1 results read in the TextBox2 handlers.
    ''' </summary>
    Private data_row2 As DataRow
    ''' <summary>
    ''' Filled only by the label click handlers. The TextChanged and Leave handlers declare a local
    ''' data_set that hides this field.
    ''' </summary>
    Private data_set As DataSet


    ''' <summary>
    ''' Runs a live search as TextBox1 changes. Zero matches keep the caret in the box, and one or
    ''' more matches are listed in ListBox1. A single match is not copied into the box here; that
    ''' happens only in TextBox1_Leave.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            Dim mcr As Integer
            Dim mtex As String
            Dim data_set As New DataSet
            ListBox1.Items.Clear()
            mtex = TextBox1.Text.Trim
            ' Disabling TextBox3 lets only one box of the pair hold a search term. Clearing
            ' TextBox1 enables TextBox3 again.
            If mtex <> "" Then
                TextBox3.Enabled = False
            Else
                TextBox3.Enabled = True
            End If
            ' Sets the minimum search length. "ab" hides the list without querying, while "abc"
            ' runs the query. Trim always returns a string, so the length check is safe even
            ' though Or does not short-circuit.
            If mtex = "" Or mtex.Length <= 2 Then
                ListBox1.Items.Clear()
                ListBox1.Visible = False
            Else
                ' The server wraps the parameter in % on both sides, so "abc" matches "xabcx". Any
                ' % or _ the user types still acts as a LIKE wildcard inside the bound value.
                strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@t", mtex)
                data_set = New DataSet
                ' Fill opens the connection itself and closes it again after reading the rows.
                data_adapter.Fill(data_set)
                ' mcr is the index of the last row, so -1 means no rows, 0 means exactly one, and
                ' more than 0 means several.
                mcr = data_set.Tables(0).Rows.Count - 1
                If mcr < 0 Then
                    ' No match: the list was already cleared above but keeps whatever visibility
                    ' it had. The caret goes back to the end of the text so typing continues.
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                ElseIf mcr = 0 Then
                    data_row = data_set.Tables(0).Rows(mcr)
                    ListBox1.Items.Add(data_row.Item("acom"))
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                ElseIf mcr > 0 Then
                    For i = 0 To mcr
                        data_row = data_set.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row.Item("acom"))
                    Next
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ' Focus comes back to the text box after the list is brought to the front, so
                    ' keystrokes keep going to TextBox1 and not to the list.
                    TextBox1.Focus()
                    TextBox1.SelectionStart = TextBox1.Text.Length
                    TextBox1.SelectionLength = 0
                End If
            End If
        Catch ex As Exception
            ' Any error in the query ends the handler with a message box and leaves the list in
            ' its partly updated state.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A10671")
        End Try
    End Sub

    ''' <summary>
    ''' Runs a live search of treetable1 as TextBox2 changes. Every match, including a single one,
    ''' is listed in ListBox2; none hides the list.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Try
            Dim t2 As String
            Dim data_set As New DataSet

            t2 = TextBox2.Text.Trim
            ' Disables TextBox4 while TextBox2 holds text, in the same way as the
            ' TextBox1/TextBox3 pair.
            If t2 <> "" Then
                TextBox4.Enabled = False
            Else
                TextBox4.Enabled = True
            End If
            If t2 = "" Or t2.Length <= 2 Then
                ListBox2.Items.Clear()
                ListBox2.Visible = False
            Else
                ListBox2.Items.Clear()
                ' AND binds tighter than OR, so this gives three alternatives: mchek '1' matches
                ' anywhere in mcom, while '4' and '5' match only as a prefix. For "abc", an mchek
                ' 4 row "xabc" is excluded but "abcx" is included.
                strSQL2 = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = '1'" & " or mcom like @t + '%' AND mchek = '4'" & " or mcom like @t + '%' AND mchek = '5'" & " order by mname asc"
                Dim data_adapter2 As New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t2)
                data_set = New DataSet
                data_adapter2.Fill(data_set)
                ' kk2 is a form-level member that TextBox2_Leave also writes. It holds the last
                ' index, so -1 means no rows.
                kk2 = data_set.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListBox2.Visible = False
                ElseIf kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set.Tables(0).Rows(i)
                        ListBox2.Items.Add(data_row2.Item("mcom"))
                    Next
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1071")
        End Try

    End Sub


    ''' <summary>
    ''' Reruns TextBox1's search on a label click, with no three-character minimum and no change to
    ''' TextBox3's enabled state. An empty box becomes '%%', which lists every non-null acom with
    ''' cchek = 1.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Try
            Dim cl1, ij As Integer
            Dim ssp As String
            ListBox1.Items.Clear()
            ssp = TextBox1.Text.Trim
            strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", ssp)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            cl1 = data_set.Tables(0).Rows.Count - 1
            ' With no rows, cl1 is -1 and the loop is skipped, but the empty list is still shown
            ' below.
            For ij = 0 To cl1
                data_row = data_set.Tables(0).Rows(ij)
                ListBox1.Items.Add(data_row.Item("acom"))
            Next
            ListBox1.Visible = True
            ListBox1.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A10670")
        End Try
    End Sub

    ''' <summary>
    ''' Same click search as Label2_Click, but it reads TextBox3 and fills ListBox9.
    ''' </summary>
    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        Try
            Dim cl1, ij As Integer
            Dim ssp As String
            ListBox9.Items.Clear()
            ssp = TextBox3.Text.Trim
            strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", ssp)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            cl1 = data_set.Tables(0).Rows.Count - 1
            For ij = 0 To cl1
                data_row = data_set.Tables(0).Rows(ij)
                ListBox9.Items.Add(data_row.Item("acom"))
            Next
            ListBox9.Visible = True
            ListBox9.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1068")
        End Try
    End Sub

    ''' <summary>
    ''' Click search for TextBox2. Its filter takes mchek 1 and 4, both matched anywhere in mcom.
    ''' This set differs from the one in TextBox2_TextChanged and TextBox2_Leave, which also take 5
    ''' and match 4 and 5 by prefix only.
    ''' </summary>
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        Try
            Dim cl1, ij As Integer
            Dim ssp As String
            ListBox2.Items.Clear()
            ssp = TextBox2.Text.Trim
            strSQL = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = 1" & " or mcom like '%' + @t + '%' AND mchek = 4 " & " order by mname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", ssp)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            cl1 = data_set.Tables(0).Rows.Count - 1
            ' The list is made visible before the loop, so it is shown even when no rows return.
            ListBox2.Visible = True
            ListBox2.BringToFront()
            For ij = 0 To cl1
                data_row = data_set.Tables(0).Rows(ij)
                ListBox2.Items.Add(data_row.Item("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1067")
        End Try
    End Sub

    ''' <summary>
    ''' Click search for TextBox4. It takes mchek 3, 0 or 2 matched anywhere, the same rows
    ''' TextBox4's own handlers select, since the order of the OR terms does not change the result.
    ''' </summary>
    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Try
            Dim cl1, ij As Integer
            Dim ssp As String
            ListBox10.Items.Clear()
            ssp = TextBox4.Text.Trim
            strSQL = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = 3" & " or mcom like '%' + @t + '%' AND mchek = 0" & " or mcom like '%' + @t + '%' AND mchek = 2" & " order by mname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", ssp)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            cl1 = data_set.Tables(0).Rows.Count - 1
            ListBox10.Visible = True
            ListBox10.BringToFront()
            For ij = 0 To cl1
                data_row = data_set.Tables(0).Rows(ij)
                ListBox10.Items.Add(data_row.Item("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1069")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the table named by table_name. A table name cannot be passed as a SQL
    ''' parameter, so it is joined into the command text, and callers must pass an existing table
    ''' name. It connects with CSQD, not the CSUD used by the searches.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)
        oCmd = New SqlCommand
        Dim strSQL As String
        oCmd.Connection = New SqlConnection(CSQD)
        ' The connection is opened before the Try, so a failure to open reaches the caller and not
        ' the message box below.
        oCmd.Connection.Open()
        strSQL = "delete from " & table_name

        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Drarador 05")
        Finally
            ' Runs whether or not the delete succeeded, so the connection opened above is always
            ' closed.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Label26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label26.Click

    End Sub

    ''' <summary>
    ''' Runs a live search as TextBox4 changes, with mchek 0, 2 or 3 matched anywhere in mcom, and
    ''' disables TextBox2 while it has text. As with TextBox2, a single match is listed, not filled
    ''' in.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try
            Dim t2 As String
            Dim data_set As New DataSet
            t2 = TextBox4.Text.Trim
            Dim sam1 As String
            If t2 <> "" Then
                TextBox2.Enabled = False
            Else
                TextBox2.Enabled = True
            End If
            If t2 = "" Or t2.Length <= 2 Then
                ListBox10.Items.Clear()
                ListBox10.Visible = False
            Else
                ListBox10.Items.Clear()
                sam1 = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = 0" & " or mcom like '%' + @t + '%' AND mchek = 2" & " or mcom like '%' + @t + '%' AND mchek = 3" & " order by mname asc"
                Dim data_adapter2 As New SqlClient.SqlDataAdapter(sam1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t2)
                data_set = New DataSet
                data_adapter2.Fill(data_set)
                Dim seddo As Integer = data_set.Tables(0).Rows.Count - 1
                If seddo < 0 Then
                    ListBox10.Visible = False
                    ' With no match the whole text is selected, unlike TextBox1 which puts the
                    ' caret at the end, so the next keystroke replaces the entry.
                    TextBox4.Focus()
                    TextBox4.SelectAll()
                ElseIf seddo >= 0 Then
                    For i = 0 To seddo
                        data_row = data_set.Tables(0).Rows(i)
                        ListBox10.Items.Add(data_row.Item("mcom"))
                    Next
                    ListBox10.Visible = True
                    ListBox10.BringToFront()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1072")
        End Try
    End Sub

    ''' <summary>
    ''' Escape (Chr(27)) hides only the first visible list in the order ListBox9, ListBox1,
    ''' ListBox10, ListBox2. Each further press hides the next list in that order.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Dim ky As Char
        ky = e.KeyChar
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape in TextBox1 follows the same one-list-per-press order as TextBox3_KeyPress.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim ky As Char
        ky = e.KeyChar
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape in TextBox4 follows the same one-list-per-press order as TextBox3_KeyPress.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Dim ky As Char
        ky = e.KeyChar
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape in TextBox2 follows the same one-list-per-press order as TextBox3_KeyPress.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        Dim ky As Char
        ky = e.KeyChar
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter (Chr(13)) passes on to ListBox9_DoubleClick, sending the key event arguments as plain
    ''' EventArgs. Escape then hides lists in the shared order, starting with ListBox9 itself.
    ''' </summary>
    Private Sub ListBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox9.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox9_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter passes on to ListBox1_DoubleClick. Escape hides the first visible list in the shared
    ''' order.
    ''' </summary>
    Private Sub ListBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter passes on to ListBox10_DoubleClick. Escape hides the first visible list in the shared
    ''' order.
    ''' </summary>
    Private Sub ListBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox10.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox10_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter passes on to ListBox2_DoubleClick. Escape hides the first visible list in the shared
    ''' order.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox9.Visible = True Then
                ListBox9.Visible = False
            ElseIf ListBox1.Visible = True Then
                ListBox1.Visible = False
            ElseIf ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox2.Visible = True Then
                ListBox2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Settles TextBox1's value when focus leaves, with no minimum length. No match returns focus
    ''' and selects the text, one match replaces the text with the full acom value, and several
    ''' matches show ListBox1 and move focus into it.
    ''' </summary>
    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try
            Dim zzl1 As Integer
            Dim t2 As String
            Dim data_set As New DataSet
            t2 = TextBox1.Text.Trim
            ' Returns early only when TextBox1 is empty and ListBox9 is hidden. With empty text
            ' and ListBox9 showing, the search runs with '%%' and matches every cchek = 1 row.
            If t2 = "" And ListBox9.Visible = False Then
                Exit Sub
            End If
            ListBox1.Items.Clear()
            strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", t2)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            zzl1 = data_set.Tables(0).Rows.Count - 1
            If zzl1 < 0 Then
                TextBox1.Select()
                TextBox1.Focus()
                TextBox1.SelectAll()
            ElseIf zzl1 = 0 Then
                data_row = data_set.Tables(0).Rows(zzl1)
                ' Setting Text raises TextBox1_TextChanged, which queries again and, for three or
                ' more characters, shows ListBox1 with the match and disables TextBox3. The next
                ' line must come after this one to hide that list again.
                TextBox1.Text = CStr(data_row.Item("acom"))
                ListBox1.Visible = False
            ElseIf zzl1 > 0 Then
                For i = 0 To zzl1
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row.Item("acom"))
                Next
                ListBox1.Visible = True
                ListBox1.BringToFront()
                ' Moving focus into the list lets Enter and Escape act on it through
                ' ListBox1_KeyPress.
                ListBox1.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A10672")
        End Try
    End Sub

    ''' <summary>
    ''' Settles TextBox3's value on leaving, in the same way as TextBox1_Leave but with ListBox9.
    ''' </summary>
    Private Sub TextBox3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        Try
            Dim zzl1 As Integer
            Dim t2 As String
            Dim data_set As New DataSet
            ' ListBox9 is cleared before the early-exit check, so even an early return empties it.
            ' TextBox1_Leave clears its list only after that check.
            ListBox9.Items.Clear()

            t2 = TextBox3.Text.Trim
            If t2 = "" And ListBox9.Visible = False Then
                Exit Sub
            End If
            strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@t", t2)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            zzl1 = data_set.Tables(0).Rows.Count - 1
            If zzl1 < 0 Then
                TextBox3.Select()
                TextBox3.Focus()
                TextBox3.SelectAll()
            ElseIf zzl1 = 0 Then
                data_row = data_set.Tables(0).Rows(zzl1)
                ' Writing the match raises TextBox3_TextChanged, which refills and shows ListBox9.
                ' The following line hides it again.
                TextBox3.Text = CStr(data_row.Item("acom"))
                ListBox9.Visible = False
            ElseIf zzl1 > 0 Then
                For i = 0 To zzl1
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox9.Items.Add(data_row.Item("acom"))
                Next
                ListBox9.Visible = True
                ListBox9.BringToFront()
                ListBox9.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A10673")
        End Try
    End Sub

    ''' <summary>
    ''' Runs a live search on TextBox3 in the same way as TextBox1_TextChanged, filling ListBox9,
    ''' and disables TextBox1 while TextBox3 has text.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Try
            Dim zzll As Integer
            Dim t2 As String
            Dim data_set As New DataSet
            ListBox9.Items.Clear()
            t2 = TextBox3.Text.Trim
            If t2 <> "" Then
                TextBox1.Enabled = False
            Else
                TextBox1.Enabled = True
            End If
            If t2 = "" Or t2.Length <= 2 Then
                ListBox9.Items.Clear()
                ListBox9.Visible = False
            Else
                strSQL = "select * from treetable where acom like '%' + @t + '%' AND cchek = 1 order by aname asc"
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@t", t2)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                zzll = data_set.Tables(0).Rows.Count - 1
                If zzll < 0 Then
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length
                    TextBox3.SelectionLength = 0
                ElseIf zzll = 0 Then
                    data_row = data_set.Tables(0).Rows(zzll)
                    ListBox9.Items.Add(data_row.Item("acom"))
                    ListBox9.Visible = True
                    ListBox9.BringToFront()
                ElseIf zzll > 0 Then
                    For i = 0 To zzll
                        data_row = data_set.Tables(0).Rows(i)
                        ListBox9.Items.Add(data_row.Item("acom"))
                    Next
                    ListBox9.Visible = True
                    ListBox9.BringToFront()
                    TextBox3.Focus()
                    TextBox3.SelectionStart = TextBox3.Text.Length
                    TextBox3.SelectionLength = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A10674")
        End Try
    End Sub

    ''' <summary>
    ''' Settles TextBox2's value on leaving, using the same mchek 1/4/5 filter as its TextChanged
    ''' handler. Several matches show ListBox2, but focus is not moved into it.
    ''' </summary>
    Private Sub TextBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Leave
        Try
            Dim data_set As New DataSet
            Dim t2 As String
            t2 = TextBox2.Text.Trim
            ' Returns early only when the text is empty and ListBox9 is hidden. Otherwise an empty
            ' entry is searched, and it matches only through the mchek '1' alternative, where '%%'
            ' is LIKE-true for any non-null mcom.
            If t2 = "" And ListBox9.Visible = False Then Exit Sub
            ListBox2.Items.Clear()
            strSQL2 = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = '1'" & " or mcom like @t + '%' AND mchek = '4'" & " or mcom like @t + '%' AND mchek = '5'" & " order by mname asc"
            Dim data_adapter2 As New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t2)
            data_set = New DataSet
            data_adapter2.Fill(data_set)
            kk2 = data_set.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListBox2.Visible = False
                TextBox2.Focus()
                TextBox2.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set.Tables(0).Rows(kk2)
                ' Writing the match raises TextBox2_TextChanged, which refills and shows ListBox2.
                ' The next line hides it afterwards.
                TextBox2.Text = CStr(data_row2.Item("mcom"))
                ListBox2.Visible = False
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2.Item("mcom"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1071")
        End Try


    End Sub

    ''' <summary>
    ''' Settles TextBox4's value on leaving, using the mchek 0/2/3 filter. No match selects the
    ''' text, one fills it in, and several show ListBox10 with focus moved into it.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim data_set As New DataSet
            Dim t2 As String
            t2 = TextBox4.Text.Trim
            If t2 = "" And ListBox9.Visible = False Then
                Exit Sub
            End If
            ListBox10.Items.Clear()
            Dim sam1 As String
            sam1 = "select * from treetable1 where mcom like '%' + @t + '%' AND mchek = 0" & " or mcom like '%' + @t + '%' AND mchek = 2" & " or mcom like '%' + @t + '%' AND mchek = 3" & " order by mname asc"
            Dim data_adapter2 As New SqlClient.SqlDataAdapter(sam1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@t", t2)
            data_set = New DataSet
            data_adapter2.Fill(data_set)
            Dim seddo As Integer = data_set.Tables(0).Rows.Count - 1
            If seddo < 0 Then
                ListBox10.Visible = False
                TextBox4.Focus()
                TextBox4.SelectAll()
            ElseIf seddo = 0 Then
                data_row = data_set.Tables(0).Rows(seddo)
                ' Writing the match raises TextBox4_TextChanged, which lists it in ListBox10 and
                ' disables TextBox2. The next line hides the list again.
                TextBox4.Text = CStr(data_row.Item("mcom"))
                ListBox10.Visible = False
            ElseIf seddo > 0 Then
                For i = 0 To seddo
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox10.Items.Add(data_row.Item("mcom"))
                Next
                ListBox10.Visible = True
                ListBox10.BringToFront()
                ListBox10.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1071")
        End Try


    End Sub

    ''' <summary>
    ''' Hides all four suggestion lists at once. With no Handles clause, it runs only when attached
    ''' with AddHandler or called directly.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListBox9.Visible = False
        ListBox1.Visible = False
        ListBox10.Visible = False
        ListBox2.Visible = False
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub
End Class
