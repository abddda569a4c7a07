' Looks up records in the drarador45 table and shows them on the form through two popup lists.
' ListView1 is filled with every record by Label25, and ListView2 is filled with every record by
' Label11 or with a live search as the user types in TextBox3. Picking a row with a double-click
' or Enter loads that record and a matching record into the text boxes and labels. All handlers
' share one adapter, data set, row and index set for the first lookup (the "3" fields) and another
' set for the second (the "4" fields). The dooo1 flag stops TextBox3 from starting a new search
' while a loaded record is being written into it.
Imports System.Data.SqlClient


Partial Public Class Form213
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reused for the second lookup, which finds the latest record with the same taa01 whose taa24
    ''' is '1'; the "3" counterpart serves every other query in the handlers.
    ''' </summary>
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter

    Private data_set4 As DataSet
    Private data_set3 As DataSet

    Private data_row4 As DataRow
    Private data_row3 As DataRow

    Private strSQL4 As String
    Private strSQL3 As String

    ''' <summary>
    ''' kk fields hold the index of the last row in their data set, which is row count minus one, so
    ''' -1 means the query returned nothing.
    ''' </summary>
    Private kk4 As Integer
    Private kk3 As Integer
    ''' <summary>
    ''' Raised to 1 just before code writes into the text boxes and cleared again afterwards, so
    ''' TextBox3_TextChanged can tell a programmatic change from typing.
    ''' </summary>
    Private dooo1 As Integer
    ''' <summary>
    ''' Shared scratch reference to the list row being built in each fill loop.
    ''' </summary>
    Dim item As ListViewItem

    ''' <summary>
    ''' These labels receive the individual fields of the latest record with the same taa01 when a
    ''' list row is picked.
    ''' </summary>
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Loads the picked row's record, then fills the detail labels from the latest related record.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            Dim letter1 As String
            Dim letter2 As String
            ' With several rows selected, the last one wins; with none, both keys stay Nothing and
            ' are sent as empty strings.
            For Each item1 As ListViewItem In ListView1.SelectedItems

                ' Subitems 0 and 1 hold taa06 and taa07, because the fill loops add those two
                ' columns first.
                letter1 = item1.SubItems(0).Text.Trim()
                letter2 = item1.SubItems(1).Text.Trim()

            Next

            strSQL3 = "select * from drarador45 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", If(letter1, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", If(letter2, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' Rows come back in ascending taa27 order, so the last index is the largest taa27:
            ' three rows give kk3 = 2, which is the third row.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                TextBox4.Text = data_row3("taa09")
                ' The string "1" is converted to the Integer 1; the flag is raised before each
                ' text box write and dropped after TextBox3 is set.
                dooo1 = "1"
                TextBox6.Text = data_row3("taa06")
                dooo1 = "1"
                TextBox3.Text = data_row3("taa07")
                dooo1 = "0"
                Label38.Text = data_row3("taa21")
                Label37.Text = data_row3("taa22")


                strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                ' taa01 of the chosen row links it to the other records in the second query.
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                data_set4 = New DataSet()
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1

                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows.Item(kk4)
                    Label1.Text = data_row4.Item("taa06")
                    Label9.Text = data_row4.Item("taa09")
                    Label46.Text = data_row4.Item("taa10")
                    Label34.Text = data_row4.Item("taa15")
                    Label47.Text = data_row4.Item("taa16")
                    Label50.Text = data_row4.Item("taa23")
                    Label21.Text = data_row4.Item("taa08")
                    Label32.Text = data_row4.Item("taa28")


                    Label16.Text = data_row4.Item("taa01")

                    ' The picker only holds the current time so that it can be formatted.
                    Dim ftime = New DateTimePicker() With {.Value = Now}
                    ' строка с текущей датой
                    Dim sdate = Format(ftime.Value, "yyyy/MM/dd")

                    ' The comparison is done on text, so it matches date order only while taa27
                    ' uses the same zero-padded year/month/day layout as sdate.
                    Label15.Text = data_row3.Item("taa27")
                    ' A taa27 later than today shows the green status text; a taa27 equal to or
                    ' earlier than today shows the red one.
                    If sdate < data_row3.Item("taa27") Then
                        Label19.Text = "عقد مفتوح"
                        Label19.ForeColor = Color.DarkGreen
                        Label15.ForeColor = Color.DarkGreen
                    Else
                        Label19.Text = "عقد منتهي"
                        Label19.ForeColor = Color.Red
                        Label15.ForeColor = Color.Red
                    End If

                    Label43.Text = data_row4.Item("taa12")
                    Label41.Text = data_row4.Item("taa13")
                    Label40.Text = data_row4.Item("taa14")

                End If


                ' The list is emptied and hidden only after a record has loaded, and focus moves
                ' on to TextBox11.
                ListView1.Items.Clear()
                ListView1.Visible = False
                TextBox11.Select()
                TextBox11.Focus()
            End If
            ' The list is also hidden when no record matched the picked keys.
            ListView1.Visible = False
        Catch ex As Exception
            dooo1 = "0"
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4220")
        End Try

    End Sub

    ''' <summary>
    ''' Selecting the first row on entry gives Enter a row to act on without a click.
    ''' </summary>
    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter
        If ListView1.Items.Count >= 1 Then
            ListView1.Items(0).Selected = True

        End If
    End Sub
    Private Sub ListView1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress

        ' Enter (character 13) opens the selected row the same way a double-click does.
        If e.KeyChar = Chr(13) Then
            ListView1_DoubleClick(sender, e)
        End If
        ' Escape (character 27) closes the list and returns the user to TextBox6 with its text
        ' selected.
        If e.KeyChar = Chr(27) Then
            ListView1.Visible = False
            TextBox6.Focus()
            TextBox6.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Fills ListView1 with every record, newest taa27 first, in the column order taa06, taa07,
    ''' taa01, taa27 that the double-click handler relies on.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        Try
            ListView1.Items.Clear()

            strSQL3 = "select * from drarador45 order by taa27 DESC"


            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With an empty table, TextBox6 is cleared and focused with the caret at position 0,
            ' and the list stays hidden.
            If kk3 < 0 Then
                TextBox6.Text = ""
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0

                ListView1.Visible = False

            ElseIf kk3 >= 0 Then

                For cnt As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows.Item(cnt)

                    item = ListView1.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                    item.SubItems.Add(data_row3.Item("taa01"))
                    item.SubItems.Add(data_row3.Item("taa27"))

                Next
                ' Rows alternate colours starting with LemonChiffon: rows 0, 2 and 4 are tinted,
                ' while rows 1 and 3 are white.
                Dim lvcolor As Integer = 1
                Try
                    For X As Integer = 0 To ListView1.Items.Count - 1
                        If lvcolor = 1 Then
                            ListView1.Items(X).BackColor = Color.LemonChiffon
                            lvcolor = 2
                        ElseIf lvcolor = 2 Then
                            ListView1.Items(X).BackColor = Color.White
                            lvcolor = 1
                        End If
                    Next
                    lvcolor = 1
                Catch ex As Exception

                End Try
                ' BringToFront keeps the popup list above the controls it overlaps.
                ListView1.Visible = True
                ListView1.BringToFront()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4643")
        End Try
    End Sub
    ''' <summary>
    ''' Does the same as Label25_Click but fills ListView2, the list that the TextBox3 search also
    ''' uses.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Try
            ListView2.Items.Clear()

            strSQL3 = "select * from drarador45 order by taa27 DESC"


            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' An empty table resets TextBox6 and hides ListView2, as in the Label25 handler.
            If kk3 < 0 Then
                TextBox6.Text = ""
                TextBox6.Focus()
                TextBox6.SelectionStart = TextBox6.Text.Length
                TextBox6.SelectionLength = 0

                ListView2.Visible = False
            ElseIf kk3 >= 0 Then

                For cnt As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows.Item(cnt)

                    item = ListView2.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                    item.SubItems.Add(data_row3.Item("taa01"))
                    item.SubItems.Add(data_row3.Item("taa27"))

                Next

                Dim lvcolor As Integer = 1
                Try
                    For X As Integer = 0 To ListView2.Items.Count - 1
                        If lvcolor = 1 Then
                            ListView2.Items(X).BackColor = Color.LemonChiffon
                            lvcolor = 2
                        ElseIf lvcolor = 2 Then
                            ListView2.Items(X).BackColor = Color.White
                            lvcolor = 1
                        End If
                    Next
                    lvcolor = 1
                Catch ex As Exception

                End Try

                ListView2.Visible = True
                ListView2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4645")
        End Try
    End Sub
    ''' <summary>
    ''' Runs a search on every edit of TextBox3 and shows the matches in ListView2.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ' TextBox3 is filled in code right after dooo1 is set to 1, so this check swallows
            ' that one change and resets the flag. Without it, opening a record would start a new
            ' search and reshow the list. The flag is cleared right after that assignment, so a
            ' later edit to TextBox3 searches even when the assignment left the text unchanged.
            If dooo1 = "1" Then
                dooo1 = "0"
                Exit Sub
            End If
            Dim letter As String
            Dim letter1 As String
            ' letter is the search text, and letter1 is the TextBox6 value used only for the
            ' exact-match check.
            letter = TextBox3.Text.Trim()
            letter1 = TextBox6.Text.Trim()

            ListView2.Items.Clear()
            ' "2" is compared as a number, so text of up to two characters hides both lists: "ab"
            ' hides them, while "abc" goes on to search.
            If letter.Length <= "2" Then
                ListView1.Visible = False
                ListView2.Visible = False
                Exit Sub
            End If
            ' The exact lookup on both boxes decides whether a list is needed at all.
            strSQL3 = "select * from drarador45 where taa07 = @taa07 and taa06 = @taa06 "
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", letter)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", letter1)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Exactly one matching row means the typed pair already names a single record, so no
            ' list appears; zero or several matches fall through to the broader search.
            If kk3 = 0 Then
                ListView2.Visible = False
                Exit Sub
            End If

            ' The broader search matches taa07 anywhere in the text, ignoring TextBox6: typing
            ' "abc" sends the pattern "%abc%".
            strSQL3 = "select * from drarador45 where taa07 like @pattern order by taa27 DESC"

            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@pattern", "%" & letter & "%")
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With no matches, focus stays in TextBox3 with the caret at the end of the text so
            ' the user can keep typing.
            If kk3 < 0 Then
                TextBox3.Focus()
                TextBox3.SelectionStart = TextBox3.Text.Length
                TextBox3.SelectionLength = 0

                ListView2.Visible = False


            ElseIf kk3 >= 0 Then
                ' The columns are added in the same order as in the other fill loops, so
                ' ListView2_DoubleClick reads taa06 and taa07 from subitems 0 and 1.
                For cnt As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows.Item(cnt)

                    item = ListView2.Items.Add(data_row3.Item("taa06"))
                    item.SubItems.Add(data_row3.Item("taa07"))
                    item.SubItems.Add(data_row3.Item("taa01"))
                    item.SubItems.Add(data_row3.Item("taa27"))

                Next

                ListView2.Visible = True
                ListView2.BringToFront()
                Dim lvcolor As Integer = 1
                Try
                    For X As Integer = 0 To ListView2.Items.Count - 1
                        If lvcolor = 1 Then
                            ListView2.Items(X).BackColor = Color.LemonChiffon
                            lvcolor = 2
                        ElseIf lvcolor = 2 Then
                            ListView2.Items(X).BackColor = Color.White
                            lvcolor = 1
                        End If
                    Next
                    lvcolor = 1
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4219")
        End Try
    End Sub
    ''' <summary>
    ''' Escape hides the list and clears the box; clearing it fires TextChanged, whose length check
    ''' then hides both lists.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

        If e.KeyChar = Chr(27) Then
            If ListView2.Visible = True Then
                ListView2.Visible = False
            End If
            TextBox3.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Mirrors ListView1_DoubleClick for ListView2: it loads the same fields and runs the same
    ''' second lookup by taa01.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim letter1 As String
            Dim letter2 As String
            For Each item1 As ListViewItem In ListView2.SelectedItems

                letter1 = item1.SubItems(0).Text.Trim()
                letter2 = item1.SubItems(1).Text.Trim()

            Next

            strSQL3 = "select * from drarador45 where taa06 = @taa06 and taa07 = @taa07 order by taa27"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", If(letter1, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa07", If(letter2, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Takes the last row, which has the largest taa27 among the records matching both
                ' keys.
                data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                TextBox4.Text = data_row3("taa09")
                ' The flag makes TextBox3_TextChanged skip the write on the next lines instead of
                ' searching again.
                dooo1 = "1"
                TextBox6.Text = data_row3("taa06")
                dooo1 = "1"
                TextBox3.Text = data_row3("taa07")
                dooo1 = "0"
                Label38.Text = data_row3("taa21")
                Label37.Text = data_row3("taa22")


                strSQL4 = "select * from drarador45 where taa01 = @taa01 and taa24 = '1' order by taa27"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                ' Only records with taa24 = '1' sharing this taa01 are read, and the last of them
                ' in taa27 order fills the labels.
                data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", data_row3.Item("taa01"))
                data_set4 = New DataSet()
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1

                If kk4 >= 0 Then
                    data_row4 = data_set4.Tables(0).Rows.Item(kk4)
                    Label1.Text = data_row4.Item("taa06")
                    Label9.Text = data_row4.Item("taa09")
                    Label46.Text = data_row4.Item("taa10")
                    Label34.Text = data_row4.Item("taa15")
                    Label47.Text = data_row4.Item("taa16")
                    Label50.Text = data_row4.Item("taa23")
                    Label21.Text = data_row4.Item("taa08")
                    Label32.Text = data_row4.Item("taa28")

                    Label16.Text = data_row4.Item("taa01")

                    Dim ftime = New DateTimePicker() With {.Value = Now}
                    ' строка с текущей датой
                    Dim sdate = Format(ftime.Value, "yyyy/MM/dd")

                    Label15.Text = data_row3.Item("taa27")
                    ' Same text comparison as in ListView1_DoubleClick: a later taa27 shows green,
                    ' and today or earlier shows red.
                    If sdate < data_row3.Item("taa27") Then
                        Label19.Text = "عقد مفتوح"
                        Label19.ForeColor = Color.DarkGreen
                        Label15.ForeColor = Color.DarkGreen
                    Else
                        Label19.Text = "عقد منتهي"
                        Label19.ForeColor = Color.Red
                        Label15.ForeColor = Color.Red
                    End If

                    Label43.Text = data_row4.Item("taa12")
                    Label41.Text = data_row4.Item("taa13")
                    Label40.Text = data_row4.Item("taa14")

                End If


                ' After loading, focus moves to TextBox11 so that further typing does not go back
                ' into the search box.
                ListView2.Items.Clear()
                ListView2.Visible = False
                TextBox11.Select()
                TextBox11.Focus()
            End If
            ListView2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4642")
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first row so Enter works as soon as the list gets focus.
    ''' </summary>
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress

        ' Enter (character 13) opens the selected row the same way a double-click does.
        If e.KeyChar = Chr(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        ' Escape (character 27) closes the list and returns the user to TextBox3 with its text
        ' selected for retyping.
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox3.Focus()
            TextBox3.SelectAll()
        End If
    End Sub
End Class
