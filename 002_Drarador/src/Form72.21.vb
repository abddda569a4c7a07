' Runs the type-ahead lookups and option toggles for this part of Form72. Typing into TextBox171
' queries treetable for acom values containing the text and lists them in ListBox47. Leaving the
' box, or pressing Enter, either commits a single match into the box and bas411 or moves focus
' into the list. Each label click refills its paired list box, either by rerunning that box's
' TextChanged handler or by loading every aend '3' row. The remaining handlers copy radio, check
' and text box states into shared string fields as "0"/"1" flags or trimmed text, and several of
' them re-check a partner box when one is cleared.
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Live filter for TextBox171. It only runs while nfff holds "0"; any other value turns this
    ''' handler into a no-op, including when it is called from Label217_Click.
    ''' </summary>
    Private Sub TextBox171_TextChanged(sender As Object, e As EventArgs) Handles TextBox171.TextChanged
        If nfff = "0" Then
            Try
                Dim d11 As String
                Dim set14 As DataSet = New DataSet
                Dim scn43 As String = TextBox171.Text.Trim
                ' The list is cleared before anything else, so stale matches never survive, even
                ' when the text turns blank.
                ListBox47.Items.Clear()
                If scn43 <> "" Then
                    ' AND binds tighter than OR, so this reads as (match AND aend '3' AND cchek
                    ' '0') OR (match AND aend '2' AND cchek '0'). Both uses of @scn take the
                    ' single parameter value. Rows are sorted by aname although only acom is
                    ' shown.
                    d11 = "select * from treetable where acom like @scn AND aend = '3' AND cchek = '0' or acom like @scn AND aend = '2' AND cchek = '0' order by aname asc"
                    Dim adapter11 As SqlDataAdapter
                    adapter11 = New SqlClient.SqlDataAdapter(d11, CSUD)
                    ' Wrapping the text in % gives a "contains" match; for example, "ab" becomes
                    ' "%ab%" and matches "cabin". The text goes in as a parameter rather than
                    ' being spliced into the SQL, but % or _ typed by the user still act as LIKE
                    ' wildcards.
                    adapter11.SelectCommand.Parameters.AddWithValue("@scn", "%" & scn43 & "%")
                    set14 = New DataSet
                    adapter11.Fill(set14)
                    ' ss3 is the last row index (count minus 1): -1 means no rows, 0 means one
                    ' row, and anything higher means several. The comparisons against "0" rely on
                    ' implicit string-to-number conversion.
                    Dim ss3 As Integer = set14.Tables(0).Rows.Count - 1
                    If ss3 < 0 Then
                        ' When nothing matches, the list is hidden and the caret stays at the end
                        ' of the text so typing can continue.
                        TextBox171.Focus()
                        TextBox171.SelectionStart = TextBox171.Text.Length
                        TextBox171.SelectionLength = "0"
                        ListBox47.Visible = False
                    ElseIf ss3 = "0" Then
                        ' A single match takes the same list path as several matches. Only the
                        ' Leave handler writes a match back into the box.
                        data_row = set14.Tables(0).Rows(ss3)
                        ListBox47.Items.Add(data_row.Item("acom"))
                        ListBox47.Visible = True
                        ListBox47.BringToFront()
                    ElseIf ss3 > "0" Then
                        For i11 As Integer = "0" To ss3
                            data_row = set14.Tables(0).Rows(i11)
                            ListBox47.Items.Add(data_row.Item("acom"))
                        Next
                        ListBox47.Visible = True
                        ListBox47.BringToFront()
                    End If
                Else
                    ' Blank text only hides the list; its items were already cleared above.
                    ListBox47.Visible = False
                End If
            Catch ex As Exception
                ' Any failure in building or filling the query is reported under tag A1336, and
                ' the list stays cleared.
                MsgBox(ex.Message, vbExclamation, "DorroRio - A1336")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same commit logic as leaving the box, without actually moving focus. Escape
    ''' hides the list and empties the box.
    ''' </summary>
    Private Sub TextBox171_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox171.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The KeyPressEventArgs is passed on as the EventArgs parameter.
            TextBox171_Leave(sender, e)
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            If ListBox47.Visible Then
                ListBox47.Visible = False
            ElseIf ListBox47.Visible Then
                ListBox47.Visible = False
            End If
            ' Clearing the text raises TextChanged; with nfff at "0", that run sees blank text and
            ' hides the list again.
            TextBox171.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Commit step: resolves the typed text with the same query as TextChanged and decides between
    ''' writing back one match and handing focus to the list.
    ''' </summary>
    Private Sub TextBox171_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox171.Leave
        Try
            Dim d11 As String
            Dim set14 As DataSet = New DataSet
            Dim scn43 As String = TextBox171.Text.Trim
            ' The list is cleared before the early exit, so even the exit path leaves ListBox47
            ' empty.
            ListBox47.Items.Clear()
            ' The handler stops only when the box is blank and no list is showing. Blank text with
            ' a visible list still queries with "%%", which matches every non-null acom with aend
            ' '2' or '3' and cchek '0'.
            If scn43 = "" And ListBox47.Visible = False Then Exit Sub
            d11 = "select * from treetable where acom like @scn AND aend = '3' AND cchek = '0' or acom like @scn AND aend = '2' AND cchek = '0' order by aname asc"
            Dim adapter11 As SqlDataAdapter
            adapter11 = New SqlClient.SqlDataAdapter(d11, CSUD)
            adapter11.SelectCommand.Parameters.AddWithValue("@scn", "%" & scn43 & "%")
            set14 = New DataSet
            adapter11.Fill(set14)
            Dim ss3 As Integer = set14.Tables(0).Rows.Count - 1
            ' With no match, the list is hidden and the whole text is selected, so the next
            ' keystroke replaces it.
            If ss3 < 0 Then
                ListBox47.Visible = False
                TextBox171.Select()
                TextBox171.Focus()
                TextBox171.SelectAll()
                Exit Sub
            ElseIf ss3 = "0" Then
                data_row = set14.Tables(0).Rows(ss3)
                TextBox171.Text = data_row.Item("acom")
                ' bas411 is set only when there is exactly one match; zero or several matches
                ' leave its previous value in place.
                bas411 = data_row.Item("acom")
                ListBox47.Visible = False
            ElseIf ss3 > "0" Then
                ' With several matches, the box text is left as typed, the list is filled and
                ' shown, and focus moves into the list so the user picks from it.
                For i11 As Integer = "0" To ss3
                    data_row = set14.Tables(0).Rows(i11)
                    ListBox47.Items.Add(data_row.Item("acom"))
                Next
                ListBox47.Visible = True
                ListBox47.BringToFront()
                ListBox47.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1335")
        End Try
    End Sub
    ''' <summary>
    ''' Label43 acts as a drop-down button for TextBox12 and ListBox16.
    ''' </summary>
    Private Sub Label43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label43.Click
        If TextBox12.Text.Trim <> "" Then
            ' With nonblank text, the box's own TextChanged handler rebuilds the list from what
            ' was typed.
            TextBox12_TextChanged(sender, e)
        Else
            ListBox16.Items.Clear()
            ' With blank text, every row with aend '3' and cchek '0' is loaded. The TextBox171
            ' search also accepts aend '2'. The shared fields query1, data_adapter1, data_set1, k,
            ' l and data_row are overwritten here.
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            ' No Try block surrounds this Fill, so a query failure propagates out of the click
            ' handler.
            data_adapter1.Fill(data_set1)
            ' k is the last row index; zero rows give k = -1, so the loop body never runs and the
            ' list stays empty with its visibility unchanged.
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox16.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox16.Items.Add(data_row.Item("acom"))
                ' Visible and BringToFront sit inside the loop, so the list is shown only when at
                ' least one row exists.
                ListBox16.Visible = True
                ListBox16.BringToFront()
                l = l + 1
            Loop
        End If
        ' Focus returns to the box with the caret at the end, so typing continues from where it
        ' was.
        TextBox12.Focus()
        TextBox12.SelectionStart = TextBox12.Text.Length
        TextBox12.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox171 and ListBox47. With text present this goes through
    ''' TextBox171_TextChanged, which does nothing unless nfff is "0". With blank text only aend '3'
    ''' rows are listed.
    ''' </summary>
    Private Sub Label217_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label217.Click
        If TextBox171.Text.Trim <> "" Then
            TextBox171_TextChanged(sender, e)
        Else
            ListBox47.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox47.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox47.Items.Add(data_row.Item("acom"))
                ListBox47.Visible = True
                ListBox47.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox171.Focus()
        TextBox171.SelectionStart = TextBox171.Text.Length
        TextBox171.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox104 and ListBox3.
    ''' </summary>
    Private Sub Label154_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label154.Click
        If TextBox104.Text.Trim <> "" Then
            TextBox104_TextChanged(sender, e)
        Else
            ListBox3.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox3.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox3.Items.Add(data_row.Item("acom"))
                ListBox3.Visible = True
                ListBox3.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox104.Focus()
        TextBox104.SelectionStart = TextBox104.Text.Length
        TextBox104.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox106 and ListBox42.
    ''' </summary>
    Private Sub Label149_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label149.Click
        If TextBox106.Text.Trim <> "" Then
            TextBox106_TextChanged(sender, e)
        Else
            ListBox42.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox42.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox42.Items.Add(data_row.Item("acom"))
                ListBox42.Visible = True
                ListBox42.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox106.Focus()
        TextBox106.SelectionStart = TextBox106.Text.Length
        TextBox106.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox11 and ListBox17.
    ''' </summary>
    Private Sub Label41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label41.Click
        If TextBox11.Text.Trim <> "" Then
            TextBox11_TextChanged(sender, e)
        Else
            ListBox17.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox17.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox17.Items.Add(data_row.Item("acom"))
                ListBox17.Visible = True
                ListBox17.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox11.Focus()
        TextBox11.SelectionStart = TextBox11.Text.Length
        TextBox11.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox173 and ListBox46.
    ''' </summary>
    Private Sub Label212_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label212.Click
        If TextBox173.Text.Trim <> "" Then
            TextBox173_TextChanged(sender, e)
        Else
            ListBox46.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox46.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox46.Items.Add(data_row.Item("acom"))
                ListBox46.Visible = True
                ListBox46.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox173.Focus()
        TextBox173.SelectionStart = TextBox173.Text.Length
        TextBox173.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Same drop-down pattern for TextBox124 and ListBox4.
    ''' </summary>
    Private Sub Label168_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label168.Click
        If TextBox124.Text.Trim <> "" Then
            Textbox124_TextChanged(sender, e)
        Else
            ListBox4.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox4.Items.Clear()
            l = "0"
            Do While l <= k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox4.Items.Add(data_row.Item("acom"))
                ListBox4.Visible = True
                ListBox4.BringToFront()
                l = l + 1
            Loop
        End If
        TextBox124.Focus()
        TextBox124.SelectionStart = TextBox124.Text.Length
        TextBox124.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both the button turning off and the one turning on. Both handlers of
    ''' the 87/88 pair therefore derive bas543 from the pair's state, so either run gives the same
    ''' result: 87 gives "0", 88 gives "1". If neither is checked, bas543 is left unchanged.
    ''' </summary>
    Private Sub RadioButton87_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton87.CheckedChanged
        If RadioButton87.Checked = True Then bas543 = "0" : Exit Sub
        If RadioButton88.Checked = True Then bas543 = "1" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same pair logic for RadioButton16/17, which drives bas13.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton16.CheckedChanged
        If RadioButton16.Checked = True Then bas13 = "0" : Exit Sub
        If RadioButton17.Checked = True Then bas13 = "1" : Exit Sub
    End Sub
    ''' <summary>
    ''' RadioButton65 gives "0" and 66 gives "1" for bas402; the 65 handler below is identical, so
    ''' the order in which the two fire does not matter.
    ''' </summary>
    Private Sub RadioButton66_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton66.CheckedChanged
        If RadioButton65.Checked = True Then bas402 = "0" : Exit Sub
        If RadioButton66.Checked = True Then bas402 = "1" : Exit Sub
    End Sub
    Private Sub RadioButton65_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton65.CheckedChanged
        If RadioButton65.Checked = True Then bas402 = "0" : Exit Sub
        If RadioButton66.Checked = True Then bas402 = "1" : Exit Sub
    End Sub
    Private Sub RadioButton88_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton88.CheckedChanged
        If RadioButton87.Checked = True Then bas543 = "0" : Exit Sub
        If RadioButton88.Checked = True Then bas543 = "1" : Exit Sub
    End Sub
    Private Sub RadioButton17_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton17.CheckedChanged
        If RadioButton16.Checked = True Then bas13 = "0" : Exit Sub
        If RadioButton17.Checked = True Then bas13 = "1" : Exit Sub
    End Sub
    ''' <summary>
    ''' Unchecking CheckBox189 sets bas380 to "0" and then forces CheckBox192 on, which raises that
    ''' box's own handler.
    ''' </summary>
    Private Sub CheckBox189_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox189.CheckedChanged
        If CheckBox189.Checked = True Then bas380 = "1" : Exit Sub
        If CheckBox189.Checked = False Then bas380 = "0" : CheckBox192.Checked = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Unchecking CheckBox109 forces CheckBox107 on. Tracing it: the 107 handler then sees 109 off
    ''' and 107 on, so it assigns nothing to bas62.
    ''' </summary>
    Private Sub CheckBox109_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox109.CheckedChanged
        If CheckBox109.Checked = True Then snumshow = "1" : Exit Sub
        If CheckBox109.Checked = False Then snumshow = "0" : CheckBox107.Checked = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Clearing CheckBox60 sets bas513 to "0" and then turns CheckBox62 on. The 62 handler then
    ''' sets bas510 to "1", so 60 and 62 cannot both be cleared by clicking.
    ''' </summary>
    Private Sub CheckBox60_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox60.CheckedChanged
        If CheckBox60.Checked = True Then bas513 = "1" : Exit Sub
        If CheckBox60.Checked = False Then bas513 = "0" : CheckBox62.Checked = True : Exit Sub
    End Sub
    ''' <summary>
    ''' Plain mirror: checked gives "1" and unchecked gives "0". The later handlers with no
    ''' partner-box code follow this same pattern.
    ''' </summary>
    Private Sub CheckBox221_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox221.CheckedChanged
        If CheckBox221.Checked = True Then bas540 = "1" : Exit Sub
        If CheckBox221.Checked = False Then bas540 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox45_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox45.CheckedChanged
        If CheckBox45.Checked = True Then bas25 = "1" : Exit Sub
        If CheckBox45.Checked = False Then bas25 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox203_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox203.CheckedChanged
        If CheckBox203.Checked = True Then bas401 = "1" : Exit Sub
        If CheckBox203.Checked = False Then bas401 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox43_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox43.CheckedChanged
        If CheckBox43.Checked = True Then snscub = "1" : Exit Sub
        If CheckBox43.Checked = False Then snscub = "0" : Exit Sub
    End Sub
    Private Sub CheckBox219_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox219.CheckedChanged
        If CheckBox219.Checked = True Then bas539 = "1" : Exit Sub
        If CheckBox219.Checked = False Then bas539 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox202_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox202.CheckedChanged
        If CheckBox202.Checked = True Then bas400 = "1" : Exit Sub
        If CheckBox202.Checked = False Then bas400 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' bas62 follows CheckBox107 only while CheckBox109 is checked. For example, with 109 off and
    ''' 107 on, clearing 107 re-checks 109; its handler sets snumshow to "1", and bas62 keeps its
    ''' old value.
    ''' </summary>
    Private Sub CheckBox107_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox107.CheckedChanged
        If CheckBox109.Checked = True Then
            If CheckBox107.Checked = True Then bas62 = "1" : Exit Sub
            If CheckBox107.Checked = False Then bas62 = "0" : Exit Sub
        End If
        If CheckBox107.Checked = False And CheckBox109.Checked = False Then CheckBox109.Checked = True
    End Sub
    Private Sub CheckBox62_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox62.CheckedChanged
        If CheckBox62.Checked = True Then bas510 = "1" : Exit Sub
        If CheckBox62.Checked = False And CheckBox58.Checked = False Then CheckBox60.Checked = True : bas510 = "0" : Exit Sub
        If CheckBox62.Checked = False And CheckBox58.Checked = True Then bas510 = "1" : CheckBox62.Checked = True
    End Sub
    Private Sub CheckBox235_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox235.CheckedChanged
        If CheckBox235.Checked = True Then bas599 = "1" : Exit Sub
        If CheckBox235.Checked = False Then bas599 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' CheckBox244 and 245 repeat the 60/62 arrangement: clearing 244 sets bas597 to "0" and forces
    ''' 245 on.
    ''' </summary>
    Private Sub CheckBox244_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox244.CheckedChanged
        If CheckBox244.Checked = True Then bas597 = "1" : Exit Sub
        If CheckBox244.Checked = False Then bas597 = "0" : CheckBox245.Checked = True : Exit Sub
    End Sub
    ''' <summary>
    ''' CheckBox240 pins 245 the way 58 pins 62. With 240 off, clearing 245 turns 244 on before
    ''' bas594 becomes "0".
    ''' </summary>
    Private Sub CheckBox245_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox245.CheckedChanged
        If CheckBox245.Checked = True Then bas594 = "1" : Exit Sub
        If CheckBox245.Checked = False And CheckBox240.Checked = False Then CheckBox244.Checked = True : bas594 = "0" : Exit Sub
        If CheckBox245.Checked = False And CheckBox240.Checked = True Then bas594 = "1" : CheckBox245.Checked = True : Exit Sub
    End Sub
    Private Sub CheckBox249_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox249.CheckedChanged
        If CheckBox249.Checked = True Then bas604 = "1" : Exit Sub
        If CheckBox249.Checked = False Then bas604 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox250_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox250.CheckedChanged
        If CheckBox250.Checked = True Then bas601 = "1" : Exit Sub
        If CheckBox250.Checked = False Then bas601 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox239_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox239.CheckedChanged
        If CheckBox239.Checked = True Then bas607 = "1" : Exit Sub
        If CheckBox239.Checked = False Then bas607 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox237_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox237.CheckedChanged
        If CheckBox237.Checked = True Then bas610 = "1" : Exit Sub
        If CheckBox237.Checked = False Then bas610 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox248_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox248.CheckedChanged
        If CheckBox248.Checked = True Then bas612 = "1" : Exit Sub
        If CheckBox248.Checked = False Then bas612 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox243_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox243.CheckedChanged
        If CheckBox243.Checked = True Then bas614 = "1" : Exit Sub
        If CheckBox243.Checked = False Then bas614 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox246_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox246.CheckedChanged
        If CheckBox246.Checked = True Then bas616 = "1" : Exit Sub
        If CheckBox246.Checked = False Then bas616 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox236_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox236.CheckedChanged
        If CheckBox236.Checked = True Then bas620 = "1" : Exit Sub
        If CheckBox236.Checked = False Then bas620 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' Checking CheckBox240 also forces 245 on, which raises its handler and sets bas594 to "1".
    ''' This matches 245's refusal to clear while 240 is checked.
    ''' </summary>
    Private Sub CheckBox240_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox240.CheckedChanged
        If CheckBox240.Checked = True Then bas622 = "1" : CheckBox245.Checked = True : Exit Sub
        If CheckBox240.Checked = False Then bas622 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox253_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox253.CheckedChanged
        If CheckBox253.Checked = True Then bas623 = "1" : Exit Sub
        If CheckBox253.Checked = False Then bas623 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox254_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox254.CheckedChanged
        If CheckBox254.Checked = True Then bas624 = "1" : Exit Sub
        If CheckBox254.Checked = False Then bas624 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox251_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox251.CheckedChanged
        If CheckBox251.Checked = True Then bas625 = "1" : Exit Sub
        If CheckBox251.Checked = False Then bas625 = "0" : Exit Sub
    End Sub
    Private Sub CheckBox252_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox252.CheckedChanged
        If CheckBox252.Checked = True Then bas626 = "1" : Exit Sub
        If CheckBox252.Checked = False Then bas626 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' RadioButton105 gives "0" and 106 gives "1" for bas627; both handlers compute the same value,
    ''' so the firing order does not matter.
    ''' </summary>
    Private Sub RadioButton106_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton106.CheckedChanged
        If RadioButton105.Checked = True Then bas627 = "0" : Exit Sub
        If RadioButton106.Checked = True Then bas627 = "1" : Exit Sub
    End Sub
    Private Sub RadioButton105_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton105.CheckedChanged
        If RadioButton105.Checked = True Then bas627 = "0" : Exit Sub
        If RadioButton106.Checked = True Then bas627 = "1" : Exit Sub
    End Sub
    ''' <summary>
    ''' The trimmed text is stored as a string with no numeric check here, and a blank box restores
    ''' the default "80". The test uses the untrimmed text, so "  " passes it and stores an empty
    ''' string rather than "80".
    ''' </summary>
    Private Sub TextBox214_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox214.TextChanged
        If TextBox214.Text <> "" Then bas596 = TextBox214.Text.Trim : Exit Sub
        If TextBox214.Text = "" Then bas596 = "80" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same rule for bas598, with a default of "300".
    ''' </summary>
    Private Sub TextBox208_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox208.TextChanged
        If TextBox208.Text <> "" Then bas598 = TextBox208.Text.Trim : Exit Sub
        If TextBox208.Text = "" Then bas598 = "300" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same rule for bas600, with a default of "10".
    ''' </summary>
    Private Sub TextBox199_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox199.TextChanged
        If TextBox199.Text <> "" Then bas600 = TextBox199.Text.Trim : Exit Sub
        If TextBox199.Text = "" Then bas600 = "10" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same rule for bas602, with a default of "0".
    ''' </summary>
    Private Sub TextBox213_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox213.TextChanged
        If TextBox213.Text <> "" Then bas602 = TextBox213.Text.Trim : Exit Sub
        If TextBox213.Text = "" Then bas602 = "0" : Exit Sub
    End Sub
    Private Sub TextBox212_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox212.TextChanged
        If TextBox212.Text <> "" Then bas606 = TextBox212.Text.Trim : Exit Sub
        If TextBox212.Text = "" Then bas606 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' The first test here uses the trimmed text, but the second uses the raw text. Whitespace-only
    ''' input such as "  " matches neither, so bas609 keeps its previous value.
    ''' </summary>
    Private Sub TextBox204_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox204.TextChanged
        If TextBox204.Text.Trim <> "" Then bas609 = TextBox204.Text.Trim : Exit Sub
        If TextBox204.Text = "" Then bas609 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same trimmed and raw test pair as TextBox204, driving bas611 with a default of "0".
    ''' </summary>
    Private Sub TextBox201_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox201.TextChanged
        If TextBox201.Text.Trim <> "" Then bas611 = TextBox201.Text.Trim : Exit Sub
        If TextBox201.Text = "" Then bas611 = "0" : Exit Sub
    End Sub
    ''' <summary>
    ''' A blank box stores an empty string in bas613 rather than a numeric default.
    ''' </summary>
    Private Sub TextBox211_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox211.TextChanged
        If TextBox211.Text <> "" Then bas613 = TextBox211.Text.Trim : Exit Sub
        If TextBox211.Text = "" Then bas613 = "" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same as TextBox211, driving bas615.
    ''' </summary>
    Private Sub TextBox205_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox205.TextChanged
        If TextBox205.Text <> "" Then bas615 = TextBox205.Text.Trim : Exit Sub
        If TextBox205.Text = "" Then bas615 = "" : Exit Sub
    End Sub
    ''' <summary>
    ''' Same rule as TextBox214, with bas617 defaulting to "10".
    ''' </summary>
    Private Sub TextBox209_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox209.TextChanged
        If TextBox209.Text <> "" Then bas617 = TextBox209.Text.Trim : Exit Sub
        If TextBox209.Text = "" Then bas617 = "10" : Exit Sub
    End Sub
End Class
