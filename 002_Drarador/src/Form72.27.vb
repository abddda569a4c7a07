' Keeps a set of bas-numbered fields in step with the form's inputs and offers type-ahead lookups
' against the treetable table. Text boxes, check boxes and radio buttons each copy their state
' into one field as a string. Check states are stored as "1" or "0", and empty text is replaced by
' a fixed default. Lookup boxes pair with list boxes: TextChanged fills the list with partial
' matches while typing, Leave searches again to accept or reject the entry and moves focus into
' the list, and KeyPress sends Enter to Leave and makes Esc a reset. Every lookup reuses strSQL1,
' data_adapter2, data_set2, kk1, data_row and CSUD, so each handler overwrites what the last one
' left there.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Media
Imports JbsaPrintDataGridView

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any non-empty text takes the first branch, even text of only spaces. Trim then turns "   "
    ''' into "", so blank input and empty input both leave bas279 empty.
    ''' </summary>
    Private Sub TextBox139_TextChanged(sender As Object, e As EventArgs) Handles TextBox139.TextChanged
        If TextBox139.Text <> "" Then
            bas279 = TextBox139.Text.Trim
        Else
            If TextBox139.Text = "" Then
                bas279 = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The outer test trims but the inner check does not. For "   " the trimmed test fails and Text
    ''' = "" is also false, so bas280 keeps its previous value. Only a truly empty box resets it to
    ''' "0".
    ''' </summary>
    Private Sub TextBox129_TextChanged(sender As Object, e As EventArgs) Handles TextBox129.TextChanged
        If TextBox129.Text.Trim <> "" Then
            bas280 = TextBox129.Text.Trim
        Else
            If TextBox129.Text = "" Then
                bas280 = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as TextBox129: whitespace-only text leaves bas281 unchanged, and an empty box
    ''' stores "0".
    ''' </summary>
    Private Sub TextBox128_TextChanged(sender As Object, e As EventArgs) Handles TextBox128.TextChanged
        If TextBox128.Text.Trim <> "" Then
            bas281 = TextBox128.Text.Trim
        Else
            If TextBox128.Text = "" Then
                bas281 = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The test is untrimmed, so text of only spaces stores "" in bas262. Only a truly empty box
    ''' restores the fixed Arabic default label.
    ''' </summary>
    Private Sub TextBox135_TextChanged(sender As Object, e As EventArgs) Handles TextBox135.TextChanged
        If TextBox135.Text <> "" Then
            bas262 = TextBox135.Text.Trim
        Else
            If TextBox135.Text = "" Then
                bas262 = "البيان"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like TextBox135: spaces give "" and an empty box gives the fixed default label for bas263.
    ''' </summary>
    Private Sub TextBox134_TextChanged(sender As Object, e As EventArgs) Handles TextBox134.TextChanged
        If TextBox134.Text <> "" Then
            bas263 = TextBox134.Text.Trim
        Else
            If TextBox134.Text = "" Then
                bas263 = "القياس"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The test is trimmed as in TextBox129, so whitespace-only text leaves bas266 unchanged, while
    ''' an empty box restores its default label.
    ''' </summary>
    Private Sub TextBox131_TextChanged(sender As Object, e As EventArgs) Handles TextBox131.TextChanged
        If TextBox131.Text.Trim <> "" Then
            bas266 = TextBox131.Text.Trim
        Else
            If TextBox131.Text = "" Then
                bas266 = "اللون"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Check boxes store their state as the strings "1" and "0", not as Boolean values; the
    ''' handlers below follow this pattern.
    ''' </summary>
    Private Sub CheckBox160_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox160.CheckedChanged
        If CheckBox160.Checked = True Then
            bas331 = "1"
        Else
            If CheckBox160.Checked = False Then
                bas331 = "0"
            End If
        End If
    End Sub

    Private Sub CheckBox157_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox157.CheckedChanged
        If CheckBox157.Checked = True Then
            bas332 = "1"
            ' Checking this box also checks CheckBox162, which raises that box's own
            ' CheckedChanged event. Unchecking it leaves CheckBox162 as it is.
            CheckBox162.Checked = True
        Else
            If CheckBox157.Checked = False Then
                bas332 = "0"
            End If
        End If
    End Sub

    Private Sub CheckBox173_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox173.CheckedChanged
        If CheckBox173.Checked = True Then
            bas333 = "1"
        Else
            If CheckBox173.Checked = False Then
                bas333 = "0"
            End If
        End If
    End Sub

    Private Sub CheckBox174_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox174.CheckedChanged
        If CheckBox174.Checked = True Then
            bas334 = "1"
        Else
            If CheckBox174.Checked = False Then
                bas334 = "0"
            End If
        End If
    End Sub

    Private Sub CheckBox171_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox171.CheckedChanged
        If CheckBox171.Checked = True Then
            bas335 = "1"
        Else
            If CheckBox171.Checked = False Then
                bas335 = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' RadioButton56 and RadioButton57 share one rule for bas336. Both handlers run when the
    ''' selection moves, once for the button losing its check and once for the one gaining it.
    ''' Either way bas336 ends as "0" when 56 is checked and "1" when 57 is. If neither is checked,
    ''' bas336 is left unchanged.
    ''' </summary>
    Private Sub RadioButton57_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton57.CheckedChanged
        If RadioButton56.Checked = True Then
            bas336 = "0"
        Else
            If RadioButton57.Checked = True Then
                bas336 = "1"
            End If
        End If
    End Sub

    Private Sub RadioButton56_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton56.CheckedChanged
        If RadioButton56.Checked = True Then
            bas336 = "0"
        Else
            If RadioButton57.Checked = True Then
                bas336 = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the newly checked button writes bas338, "0" for 59 and "1" for 60. The event for the
    ''' button being unchecked does nothing, so the order in which the two events fire does not
    ''' matter.
    ''' </summary>
    Private Sub RadioButton59_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton59.CheckedChanged
        If RadioButton59.Checked = True Then
            bas338 = "0"
        End If
    End Sub

    Private Sub RadioButton60_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton60.CheckedChanged
        If RadioButton60.Checked = True Then
            bas338 = "1"
        End If
    End Sub

    Private Sub CheckBox181_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox181.CheckedChanged
        If CheckBox181.Checked = True Then
            bas339 = "1"
        Else
            If CheckBox181.Checked = False Then
                bas339 = "0"
            End If
        End If
    End Sub
    Private Sub CheckBox161_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox161.CheckedChanged
        If CheckBox161.Checked = True Then
            bas137 = "1"
        Else
            If CheckBox161.Checked = False Then
                bas137 = "0"
            End If
        End If
    End Sub

    Private Sub CheckBox200_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox200.CheckedChanged
        If CheckBox200.Checked = True Then
            bas474 = "1"
        Else
            If CheckBox200.Checked = False Then
                bas474 = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The test is trimmed: whitespace-only text keeps the old bas475, and an empty box stores
    ''' "10".
    ''' </summary>
    Private Sub TextBox167_TextChanged(sender As Object, e As EventArgs) Handles TextBox167.TextChanged
        If TextBox167.Text.Trim <> "" Then
            bas475 = TextBox167.Text.Trim
        Else
            If TextBox167.Text = "" Then
                bas475 = "10"
            End If
        End If
    End Sub

    Private Sub TabPage20_Click(sender As Object, e As EventArgs) Handles TabPage20.Click

    End Sub

    ''' <summary>
    ''' The three buttons 94, 95 and 96 map to bas21 values "0", "1" and "2". All three handlers run
    ''' the same checks in the same order (95, then 94, then 96). So whichever event fires last,
    ''' bas21 reflects the button that is checked. If none is checked, bas21 is not touched.
    ''' </summary>
    Private Sub RadioButton95_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton95.CheckedChanged
        If RadioButton95.Checked = True Then
            bas21 = "1"
        Else
            If RadioButton94.Checked = True Then
                bas21 = "0"
            Else
                If RadioButton96.Checked = True Then
                    bas21 = "2"
                End If
            End If
        End If
    End Sub

    Private Sub RadioButton94_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton94.CheckedChanged
        If RadioButton95.Checked = True Then
            bas21 = "1"
        Else
            If RadioButton94.Checked = True Then
                bas21 = "0"
            Else
                If RadioButton96.Checked = True Then
                    bas21 = "2"
                End If
            End If
        End If
    End Sub

    Private Sub RadioButton96_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton96.CheckedChanged
        If RadioButton95.Checked = True Then
            bas21 = "1"
        Else
            If RadioButton94.Checked = True Then
                bas21 = "0"
            Else
                If RadioButton96.Checked = True Then
                    bas21 = "2"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' bas476 follows CheckBox223 as "1" or "0".
    ''' </summary>
    Private Sub CheckBox223_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox223.CheckedChanged
        If CheckBox223.Checked = True Then
            bas476 = "1"
        Else
            If CheckBox223.Checked = False Then
                bas476 = "0"
            Else
                If CheckBox223.Checked = False And CheckBox220.Checked = False Then
                    bas476 = "1"
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' bas477 follows CheckBox220 as "1" or "0".
    ''' </summary>
    Private Sub CheckBox220_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox220.CheckedChanged
        If CheckBox220.Checked = True Then
            bas477 = "1"
        Else
            If CheckBox220.Checked = False Then
                bas477 = "0"
            Else
                If CheckBox220.Checked = False And CheckBox223.Checked = False Then
                    bas476 = "1"
                End If
            End If
        End If
    End Sub

    Private Sub CheckBox226_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox226.CheckedChanged
        If CheckBox226.Checked = True Then
            bas478 = "1"
        Else
            If CheckBox226.Checked = False Then
                bas478 = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The test is untrimmed, so spaces-only text stores "" in bas479 while an empty box stores
    ''' "10". TextBox184 below follows the same rule for bas480.
    ''' </summary>
    Private Sub TextBox192_TextChanged(sender As Object, e As EventArgs) Handles TextBox192.TextChanged
        If TextBox192.Text <> "" Then
            bas479 = TextBox192.Text.Trim
        Else
            If TextBox192.Text = "" Then
                bas479 = "10"
            End If
        End If
    End Sub

    Private Sub TextBox184_TextChanged(sender As Object, e As EventArgs) Handles TextBox184.TextChanged
        If TextBox184.Text <> "" Then
            bas480 = TextBox184.Text.Trim
        Else
            If TextBox184.Text = "" Then
                bas480 = "10"
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty box stores "", the same result as a box holding only spaces.
    ''' </summary>
    Private Sub TextBox188_TextChanged(sender As Object, e As EventArgs) Handles TextBox188.TextChanged
        If TextBox188.Text <> "" Then
            bas481 = TextBox188.Text.Trim
        Else
            If TextBox188.Text = "" Then
                bas481 = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter (character 13) runs the Leave lookup at once without moving focus. KeyPressEventArgs
    ''' can be passed where EventArgs is expected because it derives from EventArgs.
    ''' </summary>
    Private Sub TextBox202_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox202.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox202_Leave(sender, e)
        End If
        ' Esc (character 27) clears the text, which also fires TextChanged when the box held text.
        ' That handler sees an empty value and hides the list; the next line hides it in any case.
        If e.KeyChar = Chr(27) Then
            TextBox202.Text = ""
            ListBox50.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same Enter/Esc handling as TextBox202, here running TextBox13_Leave and hiding ListBox5.
    ''' </summary>
    Private Sub TextBox13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox13.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox13_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            TextBox13.Text = ""
            ListBox5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' TextBox182 pairs with ListBox8 in the same Enter/Esc pattern.
    ''' </summary>
    Private Sub TextBox182_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox182.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox182_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            TextBox182.Text = ""
            ListBox8.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed entry against treetable rows with aend = '1' and moves the user into
    ''' ListBox50 when a choice is needed. It first searches for an exact acom match, and exactly
    ''' one exact hit is accepted as typed. Otherwise a contains-search lists candidates, or empties
    ''' the box when nothing matches, so an entry with no match at all is wiped.
    ''' </summary>
    Private Sub TextBox202_Leave(sender As Object, e As EventArgs) Handles TextBox202.Leave
        Try

            ' A visible list means suggestions are already showing, for example because focus just
            ' moved into it. The search is not repeated and the list is not rebuilt.
            If ListBox50.Visible = True Then Exit Sub
            Dim store As String
            store = TextBox202.Text.Trim
            ' The list is cleared before the exact check, so an accepted exact match leaves it
            ' empty. The Leave handlers for TextBox13, 182 and 210 clear later instead.
            ListBox50.Items.Clear()
            If store = "" Then
                Exit Sub
            End If


            ' In SQL, AND binds tighter than OR, so this reads as (acom = value AND aend = '1' AND
            ' cchek = '0') OR (the same with cchek = '1'): either cchek state qualifies. The value
            ' is bound as a parameter.
            strSQL1 = "select * from treetable where acom = @store AND aend = '1' AND cchek = '0' or acom = @store AND aend = '1' AND cchek = '1' order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk1 is the last row index, Rows.Count - 1: no rows gives -1, one row gives 0, and
            ' three rows give 2.
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' kk1 is compared with the string "0", which VB converts for the comparison. Only
            ' exactly one exact match (kk1 = 0) ends the lookup here. No matches (-1) or
            ' duplicates (1 and up) fall through to the wider search.
            If kk1 = "0" Then
                ListBox50.Visible = False
                Exit Sub
            End If
            ' The contains-search wraps the parameter in % wildcards inside the SQL, so typing
            ' "ab" matches any acom containing "ab". A % or _ typed by the user also acts as a
            ' LIKE wildcard.
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '1' AND cchek = '1' order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' When there is no partial match either, the box is emptied so an unknown value is not
            ' left behind. This also fires TextChanged, which hides the list again.
            If kk1 < 0 Then
                ListBox50.Visible = False
                TextBox202.Text = ""
            ElseIf kk1 >= "0" Then
                ' The loop bound "0" is converted to a number. With kk1 = 2, rows 0, 1 and 2 are
                ' added in the query's aname order.
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox50.Items.Add(data_row.Item("acom"))
                Next
                ListBox50.Visible = True
                ListBox50.BringToFront()
                ' Select moves focus into the list so the user can pick with the keyboard. While
                ' the list stays visible, later Leave events return at the first check.
                ListBox50.Select()

            End If
        Catch ex As Exception
            ' Any database or conversion error is shown in a message box titled with the assembly
            ' name and a fixed tag. The handler then ends without rethrowing.
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A1335")
        End Try
    End Sub

    ''' <summary>
    ''' Same two-stage lookup as TextBox202_Leave, but over rows with aend = '3', ordered by the
    ''' fraction column, with ListBox5 as the list.
    ''' </summary>
    Private Sub TextBox13_Leave(sender As Object, e As EventArgs) Handles TextBox13.Leave
        Try

            If ListBox5.Visible = True Then Exit Sub
            Dim store As String
            store = TextBox13.Text.Trim
            If store = "" Then
                Exit Sub
            End If


            strSQL1 = "select * from treetable where acom = @store AND aend = '3' AND cchek = '0' or acom = @store AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' One exact match accepts the entry. ListBox5 keeps its earlier items here because the
            ' clear comes after this check.
            If kk1 = "0" Then
                ListBox5.Visible = False
                Exit Sub
            End If
            ListBox5.Items.Clear()
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                ListBox5.Visible = False
                TextBox13.Text = ""
            ElseIf kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row.Item("acom"))
                Next
                ListBox5.Visible = True
                ListBox5.BringToFront()
                ListBox5.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A4455")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same aend = '3' lookup as TextBox13_Leave, but drives ListBox8 and uses its own
    ''' error tag.
    ''' </summary>
    Private Sub TextBox182_Leave(sender As Object, e As EventArgs) Handles TextBox182.Leave
        Try

            If ListBox8.Visible = True Then Exit Sub
            Dim store As String
            store = TextBox182.Text.Trim
            If store = "" Then
                Exit Sub
            End If


            strSQL1 = "select * from treetable where acom = @store AND aend = '3' AND cchek = '0' or acom = @store AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                ListBox8.Visible = False
                Exit Sub
            End If
            ListBox8.Items.Clear()
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' When there are no partial matches, TextBox182 is emptied and the entry is rejected.
            If kk1 < 0 Then
                ListBox8.Visible = False
                TextBox182.Text = ""
            ElseIf kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox8.Items.Add(data_row.Item("acom"))
                Next
                ListBox8.Visible = True
                ListBox8.BringToFront()
                ListBox8.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A4456")
        End Try

    End Sub


    ''' <summary>
    ''' Gives live suggestions while typing: every change runs up to two queries against treetable
    ''' for aend = '1'. Unlike TextBox202_Leave, it never clears the text or moves focus, so typing
    ''' can continue.
    ''' </summary>
    Private Sub TextBox202_TextChanged(sender As Object, e As EventArgs) Handles TextBox202.TextChanged
        Try
            ' Items are cleared first so results from an earlier keystroke do not linger.
            ListBox50.Items.Clear()
            Dim store As String
            store = TextBox202.Text.Trim

            ' An empty box hides the list. This is also the path taken when Esc or a failed Leave
            ' lookup clears the text.
            If store = "" Then
                ListBox50.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom = @store AND aend = '1' AND cchek = '0' or acom = @store AND aend = '1' AND cchek = '1' order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' A single exact hit hides the list, because the typed text already names one entry
            ' and there is nothing to choose.
            If kk1 = "0" Then
                ListBox50.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '1' AND cchek = '1' order by aname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' Unlike Leave, no partial matches only hides the list and keeps the text, so a
            ' half-typed value survives until the box loses focus.
            If kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox50.Items.Add(data_row.Item("acom"))
                Next
                ListBox50.Visible = True
                ListBox50.BringToFront()

            Else

                ListBox50.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A1336")
        End Try
    End Sub

    ''' <summary>
    ''' Gives live suggestions for TextBox210 from aend = '3' rows ordered by fraction, filling
    ''' ListBox20 with the same steps as TextBox202_TextChanged.
    ''' </summary>
    Private Sub TextBox210_TextChanged(sender As Object, e As EventArgs) Handles TextBox210.TextChanged
        Try
            ListBox20.Items.Clear()
            Dim store As String
            store = TextBox210.Text.Trim

            If store = "" Then
                ListBox20.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom = @store AND aend = '3' AND cchek = '0' or acom = @store AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                ListBox20.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox20.Items.Add(data_row.Item("acom"))
                Next
                ListBox20.Visible = True
                ListBox20.BringToFront()

            Else

                ListBox20.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A5029")
        End Try
    End Sub

    ''' <summary>
    ''' Checks TextBox210 on leaving, with ListBox20 as the list, following TextBox13_Leave step for
    ''' step.
    ''' </summary>
    Private Sub TextBox210_Leave(sender As Object, e As EventArgs) Handles TextBox210.Leave
        Try

            If ListBox20.Visible = True Then Exit Sub
            Dim store As String
            store = TextBox210.Text.Trim
            If store = "" Then
                Exit Sub
            End If


            strSQL1 = "select * from treetable where acom = @store AND aend = '3' AND cchek = '0' or acom = @store AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                ListBox20.Visible = False
                Exit Sub
            End If
            ListBox20.Items.Clear()
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' When there is no partial match, TextBox210 is cleared. This fires
            ' TextBox210_TextChanged, which hides ListBox20.
            If kk1 < 0 Then
                ListBox20.Visible = False
                TextBox210.Text = ""
            ElseIf kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox20.Items.Add(data_row.Item("acom"))
                Next
                ListBox20.Visible = True
                ListBox20.BringToFront()
                ListBox20.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A5030")
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs TextBox210_Leave; Esc clears the box and hides ListBox20.
    ''' </summary>
    Private Sub TextBox210_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox210.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox210_Leave(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            TextBox210.Text = ""
            ListBox20.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Gives live suggestions for TextBox13 into ListBox5 with the same aend = '3' queries as
    ''' TextBox13_Leave. Together they fill the list while the user types and check the entry again
    ''' on leaving.
    ''' </summary>
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Try
            ListBox5.Items.Clear()
            Dim store As String
            store = TextBox13.Text.Trim

            If store = "" Then
                ListBox5.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom = @store AND aend = '3' AND cchek = '0' or acom = @store AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                ListBox5.Visible = False
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like '%' + @store + '%' AND aend = '3' AND cchek = '0' OR acom like '%' + @store + '%' AND aend = '3' AND cchek = '1' order by fraction"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@store", store)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' With kk1 = -1 the loop is skipped and the list is hidden, but the typed text is
            ' kept.
            If kk1 >= "0" Then
                For i = "0" To kk1
                    data_row = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row.Item("acom"))
                Next
                ListBox5.Visible = True
                ListBox5.BringToFront()

            Else

                ListBox5.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, My.Application.Info.AssemblyName + " - A4453")
        End Try
    End Sub

End Class
