' Handlers on Form56 that let the user look up values from the database tables treetable and
' treetable2 and copy the chosen one into a text box. Leaving a lookup text box, or clicking
' Label14 or Label137, runs a query and then does one of two things: it writes a single match
' straight back, or it fills, shows and focuses a ListBox with several matches. Double-click,
' Enter or auto-pick on that ListBox copies the chosen item into its text box and calls sfraction
' or sfraction1 with that box's trimmed text and the trimmed text of TextBox1 or TextBox19. Each
' ListBox is tied to one text box, so changing one pair means changing its Leave, Enter,
' DoubleClick and KeyPress handlers together.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ListBox12 with every treetable acom that contains a space, has aend 3 and cchek other
    ''' than 2, sorted by fraction, so the user can browse without typing into TextBox14 first.
    ''' </summary>
    Private Sub Label137_Click(sender As Object, e As EventArgs) Handles Label137.Click
        Try
            Dim REPPFIRMS, fend As String
            Dim n, N1234 As Integer
            Dim ds001 As New DataSet
            ListBox12.Items.Clear()
            ' fend is a fixed literal rather than user input, so the aend filter is always 3 here
            ' and in the TextBox13 and TextBox14 lookups.
            fend = "3"
            REPPFIRMS =
                "select * from treetable where " &
                 "acom like'% %' and  " &
                "aend = '" & fend & "' and " &
                "cchek <> 2 order by fraction"
            Dim daREPPFIRMS As New SqlDataAdapter(REPPFIRMS, CSUD)
            Dim dtREPPFIRMS As DataTable
            Dim dvREPPFIRMS As DataView
            ' The mapping makes Fill name the result table treetable instead of Table, so the
            ' lookup by name below works; with only one result set, Tables(0) is the same table.
            daREPPFIRMS.TableMappings.Add("Table", "treetable")
            daREPPFIRMS.Fill(ds001)
            Dim dr As DataRow
            dtREPPFIRMS = ds001.Tables("treetable")
            dvREPPFIRMS = New DataView(dtREPPFIRMS)
            ListBox12.Visible = True
            ' n is the last row index, so 3 rows give n = 2 and the loop visits 0, 1 and 2; no
            ' rows give -1 and the list is hidden again.
            n = ds001.Tables("treetable").Rows.Count - 1
            If n < 0 Then
                ListBox12.Visible = False
                Exit Sub
            End If
            For N1234 = 0 To n
                dr = ds001.Tables(0).Rows(N1234)
                ListBox12.Items.Add(dr("acom"))
            Next N1234
        Catch ex As Exception
            ' Any database or conversion error ends the handler with a message box whose title
            ' code identifies this handler; each handler in the form uses its own code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1529")
        End Try

    End Sub
    ''' <summary>
    ''' Loads every treetable2 scom whose schek is 0 or 3 into ListBox2, which is the same schek set
    ''' TextBox16_Leave searches, and raises the list above overlapping controls.
    ''' </summary>
    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        Try
            Dim FourDS As String
            Dim N1245, N234 As Integer
            Dim ds12 As New DataSet
            ListBox2.Items.Clear()
            ' No TableMappings entry is added, so the result is reached as Tables(0) rather than
            ' by name.
            FourDS = "select * from treetable2 where schek = 0 or schek = 3 "
            Dim da15 As New SqlDataAdapter(FourDS, CSUD)
            ds12 = New DataSet
            da15.Fill(ds12)
            N1245 = ds12.Tables(0).Rows.Count - 1
            ListBox2.Visible = True
            ListBox2.BringToFront()
            If N1245 < 0 Then
                ListBox2.Visible = False
                Exit Sub
            End If
            Dim dR As DataRow
            For N234 = 0 To N1245
                dR = ds12.Tables(0).Rows(N234)
                ListBox2.Items.Add(dR("scom"))
            Next N234
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1530")
        End Try

    End Sub

    ''' <summary>
    ''' On entry, selects from the start for the length of the trimmed text, so typing replaces the
    ''' value; text "abc  " selects only "abc", leaving trailing spaces.
    ''' </summary>
    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = TextBox1.Text.Trim.Length
    End Sub
    Private Sub TextBox2_Enter(sender As Object, e As EventArgs) Handles TextBox2.Enter
        TextBox2.SelectionStart = 0
        TextBox2.SelectionLength = TextBox2.Text.Trim.Length
    End Sub
    Private Sub TextBox3_Enter(sender As Object, e As EventArgs) Handles TextBox3.Enter
        TextBox3.SelectionStart = 0
        TextBox3.SelectionLength = TextBox3.Text.Trim.Length
    End Sub
    ''' <summary>
    ''' Resolves partial text in TextBox3 against treetable2 scom values: an empty box hides
    ''' ListBox1, one match completes the text in place, several matches go to ListBox1 for picking.
    ''' </summary>
    Private Sub TextBox3_Leave(sender As Object, e As EventArgs) Handles TextBox3.Leave
        Try
            Dim REPP As String
            Dim N, N23 As Integer
            Dim ds007 As New DataSet
            If TextBox3.Text = "" Then
                ListBox1.Visible = False
                Exit Sub
            Else
                ListBox1.Items.Clear()
                ' AND binds tighter than OR, so this reads as (match AND schek = 0) OR (match AND
                ' schek = 2); the pattern is repeated in both halves so neither branch returns
                ' non-matching rows.
                REPP = "select * from treetable2 where scom like @scom AND schek = 0 OR scom like @scom AND schek = 2 order by sname asc"
                Dim da5 As New SqlDataAdapter(REPP, CSUD)
                ' The text is wrapped in % for a contains match and sent as a parameter; any % or
                ' _ the user types also acts as a LIKE wildcard.
                da5.SelectCommand.Parameters.AddWithValue("@scom", "%" & TextBox3.Text & "%")
                da5.Fill(ds007)
                N = ds007.Tables(0).Rows.Count - 1
                ' With no matches the list has already been cleared but its visibility and the
                ' typed text are left as they are.
                If N < 0 Then Exit Sub
                ' A single match replaces the partial text with the full value, e.g. "ab" becomes
                ' "abcd", but sfraction is not called on this path; it runs only when a value is
                ' picked from the list.
                If N = 0 Then
                    Dim dr As DataRow
                    dr = ds007.Tables(0).Rows(N)
                    TextBox3.Text = dr("scom")
                    ListBox1.Visible = False
                    Exit Sub
                ElseIf N > 0 Then
                    Dim dRow As DataRow
                    For N23 = 0 To N
                        dRow = ds007.Tables(0).Rows(N23)
                        ListBox1.Items.Add(dRow("scom"))
                    Next N23
                    ListBox1.Visible = True
                    ListBox1.BringToFront()
                    ' Moving focus to the list fires ListBox1_Enter, which preselects the first
                    ' item so Enter can accept it at once.
                    ListBox1.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1531")
        End Try

    End Sub
    ''' <summary>
    ''' Copies the selected scom into TextBox3 and passes it with TextBox1's trimmed text to
    ''' sfraction; with Option Strict Off the Object item converts to String implicitly, and no
    ''' selection leaves TextBox3 empty.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Dim fcom As String
        fcom = ListBox1.SelectedItem
        TextBox3.Text = ListBox1.SelectedItem
        sfraction(TextBox3.Text.Trim, TextBox1.Text.Trim)
        ListBox1.Visible = False
    End Sub
    ''' <summary>
    ''' Preselects the first item whenever focus arrives, and when the list holds exactly one item
    ''' it is accepted without a click: the list hides and sfraction runs.
    ''' </summary>
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        If ListBox1.Items.Count >= 1 Then
            ListBox1.SetSelected(0, True)
            If ListBox1.Items.Count = 1 Then
                ListBox1.SetSelected(0, True)
                ListBox1.Visible = False
                TextBox2.Text = ListBox1.SelectedItem
                sfraction(TextBox3.Text.Trim, TextBox1.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape (27) hides the list without choosing anything; Enter (13) accepts the current
    ''' selection through the same code as a double-click.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = ChrW(27) Then ListBox1.Visible = False
        If e.KeyChar = ChrW(13) Then ListBox1_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Puts the chosen scom into TextBox16 and calls sfraction with it and TextBox19; it is reached
    ''' from both the Label14 list and the TextBox16_Leave matches.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Dim fcom As String
        fcom = ListBox2.SelectedItem
        ListBox2.Visible = False
        TextBox16.Text = ListBox2.SelectedItem
        sfraction(TextBox16.Text.Trim, TextBox19.Text.Trim)
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' ListBox6, ListBox11 and ListBox12 hold treetable acom values and, unlike ListBox1 and
    ''' ListBox2, pass the choice to sfraction1, always paired with TextBox19.
    ''' </summary>
    Private Sub ListBox6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox6.DoubleClick
        Dim fcom As String
        fcom = ListBox6.SelectedItem
        ListBox6.Visible = False
        TextBox9.Text = ListBox6.SelectedItem
        sfraction1(TextBox9.Text.Trim, TextBox19.Text.Trim)
        ListBox6.Visible = False
    End Sub
    Private Sub ListBox11_DoubleClick(sender As Object, e As EventArgs) Handles ListBox11.DoubleClick
        Dim fcom As String
        fcom = ListBox11.SelectedItem
        ListBox11.Visible = False
        TextBox13.Text = ListBox11.SelectedItem
        sfraction1(TextBox13.Text.Trim, TextBox19.Text.Trim)
        ListBox11.Visible = False
    End Sub
    Private Sub ListBox12_DoubleClick(sender As Object, e As EventArgs) Handles ListBox12.DoubleClick
        Dim fcom As String
        fcom = ListBox12.SelectedItem
        ListBox12.Visible = False
        TextBox14.Text = ListBox12.SelectedItem
        sfraction1(TextBox14.Text.Trim, TextBox19.Text.Trim)
        ListBox12.Visible = False
    End Sub

    ''' <summary>
    ''' Same auto-pick rule as ListBox1_Enter: the first item is preselected, and a list of exactly
    ''' one is accepted into TextBox16 and handed to sfraction.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox16.Text = ListBox2.SelectedItem
                sfraction(TextBox16.Text.Trim, TextBox19.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A one-item ListBox6 is accepted into TextBox9 and sfraction1 runs, so a single result needs
    ''' no keypress.
    ''' </summary>
    Private Sub ListBox6_Enter(sender As Object, e As EventArgs) Handles ListBox6.Enter
        If ListBox6.Items.Count >= 1 Then
            ListBox6.SetSelected(0, True)
            If ListBox6.Items.Count = 1 Then
                ListBox6.SetSelected(0, True)
                ListBox6.Visible = False
                TextBox9.Text = ListBox6.SelectedItem
                sfraction1(TextBox9.Text.Trim, TextBox19.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A one-item ListBox11 is accepted into TextBox13 and sfraction1 runs.
    ''' </summary>
    Private Sub ListBox11_Enter(sender As Object, e As EventArgs) Handles ListBox11.Enter
        If ListBox11.Items.Count >= 1 Then
            ListBox11.SetSelected(0, True)
            If ListBox11.Items.Count = 1 Then
                ListBox11.SetSelected(0, True)
                ListBox11.Visible = False
                TextBox13.Text = ListBox11.SelectedItem
                sfraction1(TextBox13.Text.Trim, TextBox19.Text.Trim)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A one-item ListBox12, for example from Label137 returning one row, is accepted into
    ''' TextBox14 as soon as the list gets focus.
    ''' </summary>
    Private Sub ListBox12_Enter(sender As Object, e As EventArgs) Handles ListBox12.Enter
        If ListBox12.Items.Count >= 1 Then
            ListBox12.SetSelected(0, True)
            If ListBox12.Items.Count = 1 Then
                ListBox12.SetSelected(0, True)
                ListBox12.Visible = False
                TextBox14.Text = ListBox12.SelectedItem
                sfraction1(TextBox14.Text.Trim, TextBox19.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape and Enter on ListBox2, ListBox6, ListBox11 and ListBox12 work as on ListBox1: Escape
    ''' hides and Enter delegates to the matching double-click handler.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = ChrW(27) Then ListBox2.Visible = False
        If e.KeyChar = ChrW(13) Then ListBox2_DoubleClick(sender, e)
    End Sub
    Private Sub ListBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox6.KeyPress
        If e.KeyChar = ChrW(27) Then ListBox6.Visible = False
        If e.KeyChar = ChrW(13) Then ListBox6_DoubleClick(sender, e)
    End Sub
    Private Sub ListBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox11.KeyPress
        If e.KeyChar = ChrW(27) Then ListBox11.Visible = False
        If e.KeyChar = ChrW(13) Then ListBox11_DoubleClick(sender, e)
    End Sub
    Private Sub ListBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox12.KeyPress
        If e.KeyChar = ChrW(27) Then ListBox12.Visible = False
        If e.KeyChar = ChrW(13) Then ListBox12_DoubleClick(sender, e)
    End Sub

    ''' <summary>
    ''' TextBox19, TextBox18, TextBox16, TextBox9, TextBox13 and TextBox14 use the same
    ''' select-on-entry rule as TextBox1, covering the trimmed text from the start.
    ''' </summary>
    Private Sub TextBox19_Enter(sender As Object, e As EventArgs) Handles TextBox19.Enter
        TextBox19.SelectionStart = 0
        TextBox19.SelectionLength = TextBox19.Text.Trim.Length
    End Sub
    Private Sub TextBox18_Enter(sender As Object, e As EventArgs) Handles TextBox18.Enter
        TextBox18.SelectionStart = 0
        TextBox18.SelectionLength = TextBox18.Text.Trim.Length
    End Sub
    Private Sub TextBox16_Enter(sender As Object, e As EventArgs) Handles TextBox16.Enter
        TextBox16.SelectionStart = 0
        TextBox16.SelectionLength = TextBox16.Text.Trim.Length
    End Sub
    Private Sub TextBox9_Enter(sender As Object, e As EventArgs) Handles TextBox9.Enter
        TextBox9.SelectionStart = 0
        TextBox9.SelectionLength = TextBox9.Text.Trim.Length
    End Sub
    Private Sub TextBox13_Enter(sender As Object, e As EventArgs) Handles TextBox13.Enter
        TextBox13.SelectionStart = 0
        TextBox13.SelectionLength = TextBox13.Text.Trim.Length
    End Sub
    Private Sub TextBox14_Enter(sender As Object, e As EventArgs) Handles TextBox14.Enter
        TextBox14.SelectionStart = 0
        TextBox14.SelectionLength = TextBox14.Text.Trim.Length
    End Sub

    ''' <summary>
    ''' Mirrors TextBox3_Leave for TextBox16 and ListBox2, but accepts schek 0 or 3, matching the
    ''' set Label14 loads.
    ''' </summary>
    Private Sub TextBox16_Leave(sender As Object, e As EventArgs) Handles TextBox16.Leave
        Try
            Dim REPP As String
            Dim N, N23 As Integer
            Dim ds007 As New DataSet
            If TextBox16.Text = "" Then
                ListBox2.Visible = False
                Exit Sub
            Else
                ListBox2.Items.Clear()
                ' As in TextBox3_Leave, the search text is repeated in both OR branches so the
                ' schek alternatives stay limited to matching rows.
                REPP = "select * from treetable2 where scom like @scom AND schek = 0 OR scom like @scom AND schek = 3 order by sname asc"
                Dim da5 As New SqlDataAdapter(REPP, CSUD)
                da5.SelectCommand.Parameters.AddWithValue("@scom", "%" & TextBox16.Text & "%")
                da5.Fill(ds007)
                N = ds007.Tables(0).Rows.Count - 1
                If N < 0 Then Exit Sub
                If N = 0 Then
                    Dim dr As DataRow
                    dr = ds007.Tables(0).Rows(N)
                    TextBox16.Text = dr("scom")
                    ListBox2.Visible = False
                    Exit Sub
                ElseIf N > 0 Then
                    Dim dRow As DataRow
                    For N23 = 0 To N
                        dRow = ds007.Tables(0).Rows(N23)
                        ListBox2.Items.Add(dRow("scom"))
                    Next N23
                    ListBox2.Visible = True
                    ListBox2.BringToFront()
                    ListBox2.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1533")
        End Try


    End Sub
    ''' <summary>
    ''' Looks up treetable acom for TextBox9: one match completes the text, several are listed in
    ''' ListBox6 sorted by aname; rows with cchek 2 are left out.
    ''' </summary>
    Private Sub TextBox9_Leave(sender As Object, e As EventArgs) Handles TextBox9.Leave
        Try
            Dim REPPFIRMS As String
            Dim N, N23 As Integer
            Dim ds007 As New DataSet
            If TextBox9.Text = "" Then
                ListBox6.Visible = False
                Exit Sub
            Else
                Dim fcom As String
                fcom = TextBox9.Text
                ListBox6.Items.Clear()
                ' Only acom is selected, since nothing else is read from the result.
                REPPFIRMS =
                "select acom from treetable where " &
                 "acom like @acom and " &
                "cchek <> 2 order by aname asc"
                Dim da006 As New SqlDataAdapter(REPPFIRMS, CSUD)
                ' Only a trailing % is added, so this is a starts-with match: "ab" finds "abc" but
                ' not "cab", unlike the contains search in the other lookups.
                da006.SelectCommand.Parameters.AddWithValue("@acom", fcom & "%")
                Dim dtpop As DataTable
                Dim dvpop As DataView
                da006.TableMappings.Add("Table", "treetable")
                da006.Fill(ds007)
                Dim dR As DataRow
                dtpop = ds007.Tables("treetable")
                dvpop = New DataView(dtpop)
                N = ds007.Tables("treetable").Rows.Count - 1
                If N < 0 Then Exit Sub
                If N = 0 Then
                    dR = ds007.Tables(0).Rows(N)
                    TextBox9.Text = dR("acom")
                    ListBox6.Visible = False
                    Exit Sub
                ElseIf N > 0 Then
                    For N23 = 0 To N
                        dR = ds007.Tables(0).Rows(N23)
                        ListBox6.Items.Add(dR("acom"))
                    Next N23
                    ListBox6.Visible = True
                    ListBox6.BringToFront()
                    ListBox6.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1534")
        End Try


    End Sub
    ''' <summary>
    ''' Searches treetable acom containing TextBox13's text, restricted to aend 3 and cchek not 2
    ''' and sorted by fraction, then completes the text or fills ListBox11.
    ''' </summary>
    Private Sub TextBox13_Leave(sender As Object, e As EventArgs) Handles TextBox13.Leave
        Try
            Dim REPPFIRMS, fend As String
            Dim N, N12345 As Integer
            Dim ds007 As New DataSet
            If TextBox13.Text = "" Then
                ListBox11.Visible = False
                Exit Sub
            Else
                Dim fcom As String
                fcom = TextBox13.Text
                fend = "3"
                ListBox11.Items.Clear()
                REPPFIRMS =
                    "select * from treetable where " &
                    "acom like @acom and  " &
                    "aend = '" & fend & "' and " &
                    "cchek <> 2 order by fraction"
                Dim daREPPFIRMS As New SqlDataAdapter(REPPFIRMS, CSUD)
                daREPPFIRMS.SelectCommand.Parameters.AddWithValue("@acom", "%" & fcom & "%")
                Dim dtREPPFIRMS As DataTable
                Dim dvREPPFIRMS As DataView
                Dim dr As DataRow
                daREPPFIRMS.TableMappings.Add("Table", "treetable")
                daREPPFIRMS.Fill(ds007)
                dtREPPFIRMS = ds007.Tables("treetable")
                dvREPPFIRMS = New DataView(dtREPPFIRMS)
                N = ds007.Tables("treetable").Rows.Count - 1
                If N < 0 Then Exit Sub
                If N = 0 Then
                    dr = ds007.Tables(0).Rows(N)
                    TextBox13.Text = dr("acom")
                    ListBox11.Visible = False
                    Exit Sub
                ElseIf N > 0 Then
                    For N12345 = 0 To N
                        dr = ds007.Tables(0).Rows(N12345)
                        ListBox11.Items.Add(dr("acom"))
                    Next N12345
                    ' Unlike the TextBox3, TextBox16 and TextBox9 lookups, the list is not brought
                    ' to the front, so it keeps its existing z-order among overlapping controls.
                    ListBox11.Visible = True
                    ListBox11.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1535")
        End Try

    End Sub
    ''' <summary>
    ''' Same search as TextBox13_Leave but for TextBox14 and ListBox12, the list Label137 also fills
    ''' with its space-containing, unfiltered-by-text results.
    ''' </summary>
    Private Sub TextBox14_Leave(sender As Object, e As EventArgs) Handles TextBox14.Leave
        Try
            Dim REPPFIRMS, fend As String
            Dim N, N12345 As Integer
            Dim ds007 As New DataSet
            If TextBox14.Text = "" Then
                ListBox12.Visible = False
                Exit Sub
            Else
                Dim fcom As String
                fcom = TextBox14.Text
                fend = "3"
                ListBox12.Items.Clear()
                ' The aend and cchek filters and the fraction order match Label137's query; only
                ' the acom condition differs, a contains match on the typed text here versus any
                ' value containing a space there.
                REPPFIRMS =
                    "select * from treetable where " &
                    "acom like @acom and  " &
                    "aend = '" & fend & "' and " &
                    "cchek <> 2 order by fraction"
                Dim daREPPFIRMS As New SqlDataAdapter(REPPFIRMS, CSUD)
                daREPPFIRMS.SelectCommand.Parameters.AddWithValue("@acom", "%" & fcom & "%")
                Dim dtREPPFIRMS As DataTable
                Dim dvREPPFIRMS As DataView
                Dim dr As DataRow
                daREPPFIRMS.TableMappings.Add("Table", "treetable")
                daREPPFIRMS.Fill(ds007)
                dtREPPFIRMS = ds007.Tables("treetable")
                dvREPPFIRMS = New DataView(dtREPPFIRMS)
                N = ds007.Tables("treetable").Rows.Count - 1
                If N < 0 Then Exit Sub
                If N = 0 Then
                    dr = ds007.Tables(0).Rows(N)
                    TextBox14.Text = dr("acom")
                    ListBox12.Visible = False
                    Exit Sub
                ElseIf N > 0 Then
                    For N12345 = 0 To N
                        dr = ds007.Tables(0).Rows(N12345)
                        ListBox12.Items.Add(dr("acom"))
                    Next N12345
                    ListBox12.Visible = True
                    ListBox12.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1536")
        End Try

    End Sub


    ''' <summary>
    ''' When focus enters the grid on its first row and that row's first column is still empty,
    ''' default values are written into columns 1, 3, 4 and 5 so a new first line starts pre-filled.
    ''' </summary>
    Private Sub DataGrid1_Enter(sender As Object, e As EventArgs) Handles DataGrid1.Enter
        Dim col As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        ' VB's And evaluates both sides, so column 0 is read even when the current row is not 0; a
        ' DBNull cell's ToString is an empty string, so a new null row also counts as empty.
        If row = 0 And DataGrid1.Item(row, 0).ToString = "" Then
            ' Column 1 defaults to 1, columns 3 and 4 to 0, and column 5 takes the current text of
            ' ComboBox2, so the defaults depend on what that combo shows when the grid is entered.
            DataGrid1.Item(row, 1) = 1
            DataGrid1.Item(row, 3) = 0
            DataGrid1.Item(row, 4) = 0
            DataGrid1.Item(row, 5) = ComboBox2.Text
        End If


    End Sub


End Class
