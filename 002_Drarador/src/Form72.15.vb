' Handles option flags and four type-ahead lookups that pick an acom value from treetable. Radio
' buttons and check boxes copy their checked state into form-level string flags of "1" or "0".
' Each lookup pairs a text box with a list box. Typing runs a LIKE query and lists the matches.
' Pressing Enter or leaving the box resolves the text: one match is filled in directly, and
' several matches move focus into the list. Picking from the list copies the choice into the box
' and a form-level field, holding the shared nfff flag at "1" so that write does not start a new
' lookup.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Management
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RadioButton2 and RadioButton8 run identical logic, so rbdis ends the same whichever of them
    ''' raises CheckedChanged last. It becomes "0" while RadioButton2 is checked and "1" when
    ''' neither is checked. When RadioButton8 is checked and RadioButton2 is not, no branch assigns,
    ''' so rbdis keeps its previous value.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            rbdis = "0"
        Else
            ' Reached only when RadioButton2 is unchecked, so this covers the case where both
            ' buttons are clear.
            If RadioButton8.Checked = False Then
                rbdis = "1"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule as the RadioButton2 handler. For example, checking RadioButton2 yields "0" no
    ''' matter which of the two handlers fires.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton2.Checked = True Then
            rbdis = "0"
        Else
            If RadioButton8.Checked = False Then
                rbdis = "1"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two tests are mutually exclusive, so each event assigns exactly one value: checked gives
    ''' "1" and unchecked gives "0".
    ''' </summary>
    Private Sub CheckBox40_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox40.CheckedChanged
        If CheckBox40.Checked = True Then
            rbbashow = "1"
        End If
        If CheckBox40.Checked = False Then
            rbbashow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox39's state into rbpshow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox39_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox39.CheckedChanged
        If CheckBox39.Checked = True Then
            rbpshow = "1"
        End If
        If CheckBox39.Checked = False Then
            rbpshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox38's state into rbdshow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox38_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox38.CheckedChanged
        If CheckBox38.Checked = True Then
            rbdshow = "1"
        End If
        If CheckBox38.Checked = False Then
            rbdshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox37's state into rbunshow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox37_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox37.CheckedChanged
        If CheckBox37.Checked = True Then
            rbunshow = "1"
        End If
        If CheckBox37.Checked = False Then
            rbunshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox36's state into rbdnshow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox36_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox36.CheckedChanged
        If CheckBox36.Checked = True Then
            rbdnshow = "1"
        End If
        If CheckBox36.Checked = False Then
            rbdnshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox35's state into rbushow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox35_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox35.CheckedChanged
        If CheckBox35.Checked = True Then
            rbushow = "1"
        End If
        If CheckBox35.Checked = False Then
            rbushow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox34's state into rbsshow as "1" or "0".
    ''' </summary>
    Private Sub CheckBox34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox34.CheckedChanged
        If CheckBox34.Checked = True Then
            rbsshow = "1"
        End If
        If CheckBox34.Checked = False Then
            rbsshow = "0"
        End If
    End Sub
    ''' <summary>
    ''' Live suggestions while typing in TextBox19. Each keystroke re-queries treetable and refills
    ''' ListBox25 with every acom containing the typed text. It does not set m_rebuy; only the Leave
    ''' and DoubleClick handlers do that.
    ''' </summary>
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        ' nfff is "1" only while a list handler writes the chosen item into the box. That write
        ' would otherwise reopen the list it just closed.
        If nfff = "0" Then
            Try
                Dim strsq As String
                Dim dateset2 As New DataSet
                ' The text is trimmed, so input made only of spaces counts as empty and just hides
                ' the list.
                Dim sVnoa As String = TextBox19.Text.Trim
                ' Clearing before the query keeps matches from an earlier keystroke out of the new
                ' result.
                ListBox25.Items.Clear()
                If sVnoa <> "" Then
                    ' AND binds tighter than OR, so this reads as two groups: acom matches with
                    ' aend '3' and cchek '0', or acom matches with aend '2' and cchek '0'.
                    strsq = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim Tds5 As New SqlClient.SqlDataAdapter(strsq, CSUD)
                    ' The search text is wrapped in % on both sides, so "ab" becomes "%ab%" and
                    ' matches any acom containing ab. Any % or _ the user types still acts as a
                    ' LIKE wildcard.
                    Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & sVnoa & "%")
                    dateset2 = New DataSet
                    Tds5.Fill(dateset2)
                    ' cou3 is the index of the last row: -1 for no rows, 0 for one row, and n-1
                    ' for n rows.
                    Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                    If cou3 < 0 Then
                        ' With no match the caret stays at the end of the text so typing can
                        ' continue, and the list is hidden.
                        TextBox19.Focus()
                        TextBox19.SelectionStart = TextBox19.Text.Length
                        TextBox19.SelectionLength = "0"
                        ListBox25.Visible = False
                    ElseIf cou3 = "0" Then
                        data_row = dateset2.Tables(0).Rows(cou3)
                        ListBox25.Items.Add(data_row("acom"))
                        ListBox25.Visible = True
                        ListBox25.BringToFront()
                    ElseIf cou3 > "0" Then
                        ' For example, three matches give cou3 = 2, so rows 0, 1 and 2 are added
                        ' in aname order.
                        For i = 0 To cou3
                            data_row = dateset2.Tables(0).Rows(i)
                            ListBox25.Items.Add(data_row("acom"))
                        Next
                        ListBox25.Visible = True
                        ListBox25.BringToFront()
                    End If
                Else
                    ListBox25.Visible = False
                End If
            Catch ex As Exception
                ' Style 48 shows the exclamation icon. Code A1336 marks failures during typing,
                ' while A1335 marks failures in the Leave handlers.
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1336")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same resolution as leaving the box, but focus stays in place.
    ''' </summary>
    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox19_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox25.Visible = True Then
                ListBox25.Visible = False
            Else
                If ListBox25.Visible = True Then
                    ListBox25.Visible = False
                End If
            End If
            ' Clearing the text raises TextChanged, which sees empty input and keeps the list
            ' hidden.
            TextBox19.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves TextBox19 when focus leaves it or Enter is pressed. No match pulls focus back, one
    ''' match fills the box and m_rebuy, and several matches move focus into ListBox25 for a choice.
    ''' </summary>
    Private Sub TextBox19_Leave(sender As Object, e As EventArgs) Handles TextBox19.Leave
        If True Then
            Try
                Dim STRSQ As String
                Dim dateset2 As New DataSet
                Dim SVNOA As String
                SVNOA = TextBox19.Text.Trim
                ListBox25.Items.Clear()
                ' Exits only when the box is empty and the list is hidden. If the box is empty but
                ' the list is open, the pattern becomes "%%", which lists every row the filter
                ' allows.
                If SVNOA = "" And ListBox25.Visible = False Then Exit Sub
                STRSQ = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                Dim Tds5 As New SqlClient.SqlDataAdapter(STRSQ, CSUD)
                Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & SVNOA & "%")
                dateset2 = New DataSet
                Tds5.Fill(dateset2)
                Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                If cou3 < 0 Then
                    ListBox25.Visible = False
                    ' The refocus is posted with BeginInvoke, so it runs after the current focus
                    ' change finishes rather than being overridden by it. The whole text is
                    ' selected so the next typing replaces it.
                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub()
                                                                             TextBox19.Select()
                                                                             TextBox19.Focus()
                                                                             TextBox19.SelectAll()
                                                                         End Sub))
                ElseIf cou3 = "0" Then
                    data_row = dateset2.Tables(0).Rows(cou3)
                    ' Assigning Text raises TextChanged while nfff is "0", which re-queries and
                    ' shows the one match. Hiding the list after m_rebuy is set closes it again.
                    TextBox19.Text = data_row("acom")
                    m_rebuy = data_row("acom")
                    ListBox25.Visible = False
                ElseIf cou3 > "0" Then
                    For i = 0 To cou3
                        data_row = dateset2.Tables(0).Rows(i)
                        ListBox25.Items.Add(data_row("acom"))
                    Next
                    ListBox25.Visible = True
                    ListBox25.BringToFront()
                    ' Moving focus into the list raises ListBox25_Enter, which preselects the
                    ' first item so Enter can accept it at once.
                    ListBox25.Select()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1335")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Commits the highlighted suggestion to TextBox19 and m_rebuy. It is also called by
    ''' ListBox25_KeyPress on Enter.
    ''' </summary>
    Private Sub ListBox25_DoubleClick(sender As Object, e As EventArgs) Handles ListBox25.DoubleClick
        ' nfff is set to "1" so the Text assignment below skips the TextChanged lookup.
        nfff = "1"
        TextBox19.Text = ListBox25.SelectedItem
        m_rebuy = ListBox25.SelectedItem
        ListBox25.Visible = False
        ' Restores nfff so that later typing queries again.
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects the top item when the list has entries. An empty list is left with no selection.
    ''' </summary>
    Private Sub ListBox25_Enter(sender As Object, e As EventArgs) Handles ListBox25.Enter
        If ListBox25.Items.Count >= 1 Then
            ListBox25.SetSelected(0, True)
        End If
    End Sub
    Private Sub ListBox25_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox25.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox25_DoubleClick(sender, e)
        End If
        ' Esc abandons the choice and returns to TextBox19 with its text selected, so the next
        ' keystroke replaces it.
        If e.KeyChar = Chr(27) Then
            ListBox25.Visible = False
            TextBox19.Focus()
            TextBox19.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Same type-ahead as TextBox19_TextChanged, applied to TextBox20 and ListBox24 with the same
    ''' aend '3' or '2' and cchek '0' filter.
    ''' </summary>
    Private Sub TextBox20_TextChanged(sender As Object, e As EventArgs) Handles TextBox20.TextChanged
        If nfff = "0" Then
            Try
                Dim strsq As String
                Dim dateset2 As New DataSet
                Dim sVnoa As String = TextBox20.Text.Trim
                ListBox24.Items.Clear()
                If sVnoa <> "" Then
                    strsq = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim Tds5 As New SqlClient.SqlDataAdapter(strsq, CSUD)
                    Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & sVnoa & "%")
                    dateset2 = New DataSet
                    Tds5.Fill(dateset2)
                    Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                    If cou3 < 0 Then
                        TextBox20.Focus()
                        TextBox20.SelectionStart = TextBox20.Text.Length
                        ' The caret moves to the end with no selection, so the no-match case does
                        ' not swallow the user's next keystroke.
                        TextBox20.SelectionLength = "0"
                        ListBox24.Visible = False
                    ElseIf cou3 = "0" Then
                        data_row = dateset2.Tables(0).Rows(cou3)
                        ListBox24.Items.Add(data_row("acom"))
                        ListBox24.Visible = True
                        ListBox24.BringToFront()
                    ElseIf cou3 > "0" Then
                        For i = 0 To cou3
                            data_row = dateset2.Tables(0).Rows(i)
                            ListBox24.Items.Add(data_row("acom"))
                        Next
                        ListBox24.Visible = True
                        ListBox24.BringToFront()
                    End If
                Else
                    ListBox24.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1336")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter resolves TextBox20 through its Leave logic. Esc hides ListBox24 and clears the box.
    ''' </summary>
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox20_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox24.Visible = True Then
                ListBox24.Visible = False
            Else
                If ListBox24.Visible = True Then
                    ListBox24.Visible = False
                End If
            End If
            TextBox20.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves TextBox20 into m_fdis_r. Unlike TextBox19, the no-match refocus here runs directly
    ''' rather than through BeginInvoke.
    ''' </summary>
    Private Sub TextBox20_Leave(sender As Object, e As EventArgs) Handles TextBox20.Leave
        If True Then
            Try
                Dim STRSQ As String
                Dim dateset2 As New DataSet
                Dim SVNOA As String
                SVNOA = TextBox20.Text.Trim
                ListBox24.Items.Clear()
                ' Same early exit as TextBox19: an empty box with an open list still queries and
                ' lists every allowed row.
                If SVNOA = "" And ListBox24.Visible = False Then Exit Sub
                STRSQ = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                Dim Tds5 As New SqlClient.SqlDataAdapter(STRSQ, CSUD)
                Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & SVNOA & "%")
                dateset2 = New DataSet
                Tds5.Fill(dateset2)
                Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                If cou3 < 0 Then
                    ListBox24.Visible = False
                    TextBox20.Select()
                    TextBox20.Focus()
                    TextBox20.SelectAll()
                ElseIf cou3 = "0" Then
                    data_row = dateset2.Tables(0).Rows(cou3)
                    ' The TextChanged that this assignment raises reopens ListBox24 with the
                    ' single match. The hide that follows closes it.
                    TextBox20.Text = data_row("acom")
                    m_fdis_r = data_row("acom")
                    ListBox24.Visible = False
                ElseIf cou3 > "0" Then
                    For i = 0 To cou3
                        data_row = dateset2.Tables(0).Rows(i)
                        ListBox24.Items.Add(data_row("acom"))
                    Next
                    ListBox24.Visible = True
                    ListBox24.BringToFront()
                    ' Focus goes to ListBox24, whose Enter handler highlights row 0.
                    ListBox24.Select()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1335")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected item into TextBox20 and m_fdis_r, with nfff held at "1" so the text
    ''' write does not query again.
    ''' </summary>
    Private Sub ListBox24_DoubleClick(sender As Object, e As EventArgs) Handles ListBox24.DoubleClick
        nfff = "1"
        TextBox20.Text = ListBox24.SelectedItem
        m_fdis_r = ListBox24.SelectedItem
        ListBox24.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' The first item is highlighted on entry only when at least one item exists.
    ''' </summary>
    Private Sub ListBox24_Enter(sender As Object, e As EventArgs) Handles ListBox24.Enter
        If ListBox24.Items.Count >= 1 Then
            ListBox24.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter commits through ListBox24_DoubleClick. Esc returns to TextBox20 with all its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox24_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox24.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox24_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox24.Visible = False
            TextBox20.Focus()
            TextBox20.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Type-ahead for TextBox18 into ListBox15, using the same treetable filter as TextBox19 and
    ''' TextBox20.
    ''' </summary>
    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged
        If nfff = "0" Then
            Try
                Dim strsq As String
                Dim dateset2 As New DataSet
                Dim sVnoa As String = TextBox18.Text.Trim
                ListBox15.Items.Clear()
                If sVnoa <> "" Then
                    strsq = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim Tds5 As New SqlClient.SqlDataAdapter(strsq, CSUD)
                    Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & sVnoa & "%")
                    dateset2 = New DataSet
                    Tds5.Fill(dateset2)
                    ' As in the other lookups, cou3 is the row count minus one, so -1 means
                    ' nothing matched.
                    Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                    If cou3 < 0 Then
                        TextBox18.Focus()
                        TextBox18.SelectionStart = TextBox18.Text.Length
                        TextBox18.SelectionLength = "0"
                        ListBox15.Visible = False
                    ElseIf cou3 = "0" Then
                        data_row = dateset2.Tables(0).Rows(cou3)
                        ListBox15.Items.Add(data_row("acom"))
                        ListBox15.Visible = True
                        ListBox15.BringToFront()
                    ElseIf cou3 > "0" Then
                        For i = 0 To cou3
                            data_row = dateset2.Tables(0).Rows(i)
                            ListBox15.Items.Add(data_row("acom"))
                        Next
                        ListBox15.Visible = True
                        ListBox15.BringToFront()
                    End If
                Else
                    ListBox15.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1336")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter runs TextBox18_Leave in place. Esc hides ListBox15 and empties the box, and the
    ''' resulting TextChanged sees empty text.
    ''' </summary>
    Private Sub TextBox18_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox18.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox18_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox15.Visible = True Then
                ListBox15.Visible = False
            Else
                If ListBox15.Visible = True Then
                    ListBox15.Visible = False
                End If
            End If
            TextBox18.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves TextBox18 into m_tran_rb: one match fills the box, several open ListBox15, and none
    ''' reselects the text.
    ''' </summary>
    Private Sub TextBox18_Leave(sender As Object, e As EventArgs) Handles TextBox18.Leave
        If True Then
            Try
                Dim STRSQ As String
                Dim dateset2 As New DataSet
                Dim SVNOA As String
                SVNOA = TextBox18.Text.Trim
                ListBox15.Items.Clear()
                ' An empty box with a hidden list needs no lookup. An empty box with an open list
                ' queries with "%%" and lists all allowed rows.
                If SVNOA = "" And ListBox15.Visible = False Then Exit Sub
                STRSQ = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' or acom like @acom AND aend = '2' AND cchek = '0' order by aname asc"
                Dim Tds5 As New SqlClient.SqlDataAdapter(STRSQ, CSUD)
                Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & SVNOA & "%")
                dateset2 = New DataSet
                Tds5.Fill(dateset2)
                Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                If cou3 < 0 Then
                    ListBox15.Visible = False
                    TextBox18.Select()
                    TextBox18.Focus()
                    TextBox18.SelectAll()
                ElseIf cou3 = "0" Then
                    data_row = dateset2.Tables(0).Rows(cou3)
                    ' This assignment raises TextChanged with nfff "0", which reopens the list
                    ' with this one match. The Visible = False below hides it again.
                    TextBox18.Text = data_row("acom")
                    m_tran_rb = data_row("acom")
                    ListBox15.Visible = False
                ElseIf cou3 > "0" Then
                    For i = 0 To cou3
                        data_row = dateset2.Tables(0).Rows(i)
                        ListBox15.Items.Add(data_row("acom"))
                    Next
                    ListBox15.Visible = True
                    ListBox15.BringToFront()
                    ' Hands focus to ListBox15 so arrow keys and Enter pick among the matches.
                    ListBox15.Select()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1335")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes the chosen item to TextBox18 and m_tran_rb. nfff stays "1" during the write so no new
    ''' query runs.
    ''' </summary>
    Private Sub ListBox15_DoubleClick(sender As Object, e As EventArgs) Handles ListBox15.DoubleClick
        nfff = "1"
        TextBox18.Text = ListBox15.SelectedItem
        m_tran_rb = ListBox15.SelectedItem
        ListBox15.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Highlighting row 0 on entry lets Enter accept the top match without an arrow key.
    ''' </summary>
    Private Sub ListBox15_Enter(sender As Object, e As EventArgs) Handles ListBox15.Enter
        If ListBox15.Items.Count >= 1 Then
            ListBox15.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter reuses ListBox15_DoubleClick. Esc puts focus back on TextBox18 with its text selected.
    ''' </summary>
    Private Sub ListBox15_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox15.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox15_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox15.Visible = False
            TextBox18.Focus()
            TextBox18.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Type-ahead for TextBox10 into ListBox14, with a different row filter from the other three
    ''' lookups.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        If nfff = "0" Then
            Try
                Dim strsq As String
                Dim dateset2 As New DataSet
                Dim sVnoa As String = TextBox10.Text.Trim
                ListBox14.Items.Clear()
                If sVnoa <> "" Then
                    ' With AND binding tighter than OR, both groups need aend '1'. The net filter
                    ' is an acom match, aend '1', and cchek either '0' or '1'.
                    strsq = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim Tds5 As New SqlClient.SqlDataAdapter(strsq, CSUD)
                    ' "%" on both sides makes this a contains-match. For example, "12" finds any
                    ' acom with 12 anywhere in it.
                    Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & sVnoa & "%")
                    dateset2 = New DataSet
                    Tds5.Fill(dateset2)
                    Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                    If cou3 < 0 Then
                        TextBox10.Focus()
                        TextBox10.SelectionStart = TextBox10.Text.Length
                        TextBox10.SelectionLength = "0"
                        ListBox14.Visible = False
                    ElseIf cou3 = "0" Then
                        data_row = dateset2.Tables(0).Rows(cou3)
                        ListBox14.Items.Add(data_row("acom"))
                        ListBox14.Visible = True
                        ListBox14.BringToFront()
                    ElseIf cou3 > "0" Then
                        ' Every matching row is listed in aname order, from index 0 through cou3.
                        For i = 0 To cou3
                            data_row = dateset2.Tables(0).Rows(i)
                            ListBox14.Items.Add(data_row("acom"))
                        Next
                        ListBox14.Visible = True
                        ListBox14.BringToFront()
                    End If
                Else
                    ListBox14.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1336")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter resolves TextBox10 through TextBox10_Leave without moving focus. Esc hides the list
    ''' and clears the box.
    ''' </summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox10_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            If ListBox14.Visible = True Then
                ListBox14.Visible = False
            Else
                If ListBox14.Visible = True Then
                    ListBox14.Visible = False
                End If
            End If
            ' The cleared text raises TextChanged, whose empty-input branch hides ListBox14.
            TextBox10.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves TextBox10 into repaybox, using the aend '1' filter. A single match fills both the
    ''' box and repaybox.
    ''' </summary>
    Private Sub TextBox10_Leave(sender As Object, e As EventArgs) Handles TextBox10.Leave
        If True Then
            Try
                Dim STRSQ As String
                Dim dateset2 As New DataSet
                Dim SVNOA As String
                SVNOA = TextBox10.Text.Trim
                ListBox14.Items.Clear()
                ' Exits only for an empty box with a hidden list. If the list is still open, "%%"
                ' lists every row with aend '1'.
                If SVNOA = "" And ListBox14.Visible = False Then Exit Sub
                STRSQ = "select * from treetable where acom like @acom AND aend = '1' AND cchek = '0' OR acom like @acom AND aend = '1' AND cchek = '1' order by aname asc"
                Dim Tds5 As New SqlClient.SqlDataAdapter(STRSQ, CSUD)
                Tds5.SelectCommand.Parameters.AddWithValue("@acom", "%" & SVNOA & "%")
                dateset2 = New DataSet
                Tds5.Fill(dateset2)
                Dim cou3 As Integer = dateset2.Tables(0).Rows.Count - 1
                If cou3 < 0 Then
                    ListBox14.Visible = False
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectAll()
                ElseIf cou3 = "0" Then
                    data_row = dateset2.Tables(0).Rows(cou3)
                    ' The TextChanged raised here shows ListBox14 with this one match, and the
                    ' hide two lines below closes it.
                    TextBox10.Text = data_row("acom")
                    repaybox = data_row("acom")
                    ListBox14.Visible = False
                ElseIf cou3 > "0" Then
                    For i = 0 To cou3
                        data_row = dateset2.Tables(0).Rows(i)
                        ListBox14.Items.Add(data_row("acom"))
                    Next
                    ListBox14.Visible = True
                    ListBox14.BringToFront()
                    ' Several matches move focus into ListBox14, where ListBox14_Enter highlights
                    ' the first row.
                    ListBox14.Select()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, 48 + 0, "DorroRio - A1335")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies the selection into TextBox10 and repaybox. nfff is set to "1" for the write so
    ''' TextChanged does not re-query and reopen the list.
    ''' </summary>
    Private Sub ListBox14_DoubleClick(sender As Object, e As EventArgs) Handles ListBox14.DoubleClick
        nfff = "1"
        TextBox10.Text = ListBox14.SelectedItem
        repaybox = ListBox14.SelectedItem
        ListBox14.Visible = False
        nfff = "0"
    End Sub
    ''' <summary>
    ''' Preselects row 0 so Enter or a double-click has an item to commit.
    ''' </summary>
    Private Sub ListBox14_Enter(sender As Object, e As EventArgs) Handles ListBox14.Enter
        If ListBox14.Items.Count >= 1 Then
            ListBox14.SetSelected(0, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter commits the highlighted item via ListBox14_DoubleClick.
    ''' </summary>
    Private Sub ListBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox14.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox14_DoubleClick(sender, e)
        End If
        ' Esc leaves repaybox unchanged and returns to TextBox10 with its text selected for
        ' retyping.
        If e.KeyChar = Chr(27) Then
            ListBox14.Visible = False
            TextBox10.Focus()
            TextBox10.SelectAll()
        End If
    End Sub
End Class
