' Drives type-ahead lookups for several text boxes on the form, each paired with a pop-up list box
' of account codes read from treetable. Typing runs a parameterized search on the acom column,
' limited to rows with aend = '3' and cchek = '0' and sorted by aname, and fills the paired list.
' Pressing Enter or leaving a box resolves the text, filling it in directly when exactly one row
' matches. Picking a list item, by double-click or Enter, copies it into the text box and into a
' form-level field such as bas33 or bas183. The shared nfff flag is set to "1" while code writes a
' picked value into a box, so the TextChanged searches skip that change, and is set back to "0"
' straight after.
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits System.Windows.Forms.Form


    '____საკონტო____''

    Private Sub TextBox31_TextChanged(sender As Object, e As EventArgs)

        ' The search runs only while nfff is "0". The DoubleClick handlers set it to "1" around
        ' their own Text assignment, so a picked value does not start a fresh search and reopen
        ' the list.
        If nfff = "0" Then

            Try

                Dim mySqlStr As String
                Dim mySqlAdp As SqlClient.SqlDataAdapter
                Dim myData As New DataSet


                Dim str As String = TextBox31.Text.Trim

                ' The list is emptied before every search so results never pile up across
                ' keystrokes. It is also emptied when the box is blank.
                ListBox33.Items.Clear()


                ' Blank or all-space input skips the database and just hides the list.
                If str <> "" Then


                    ' Matches anywhere in acom because the parameter is wrapped in % on both
                    ' sides, so typing 12 finds 120, 312 and 1200 alike. The text goes in as a
                    ' parameter rather than being joined into the SQL, though a typed % or _ still
                    ' acts as a LIKE wildcard.
                    mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
                    mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
                    mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")

                    myData = New DataSet
                    mySqlAdp.Fill(myData)

                    ' cnt is the index of the last row. It is -1 for no rows, 0 for exactly one,
                    ' and 2 for three rows. The branches below test those three cases.
                    Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

                    ' No match: the caret is kept at the end of the typed text so the user can
                    ' keep editing, and the list is hidden.
                    If cnt < 0 Then
                        TextBox31.Focus()
                        TextBox31.SelectionStart = TextBox31.Text.Length
                        TextBox31.SelectionLength = "0"
                        ListBox33.Visible = False

                    ElseIf cnt = "0" Then

                        ' While typing, a single match is still shown as a one-item list. Only the
                        ' Leave handler fills the box directly from a single match.
                        data_row = myData.Tables(0).Rows(cnt)
                        ListBox33.Items.Add(data_row("acom"))

                        ListBox33.Visible = True
                        ' BringToFront keeps the pop-up above neighbouring controls it overlaps.
                        ListBox33.BringToFront()


                    ElseIf cnt > "0" Then

                        ' With three rows cnt is 2, so the loop adds rows 0, 1 and 2 in aname
                        ' order.
                        For i As Integer = "0" To cnt

                            data_row = myData.Tables(0).Rows(i)
                            ListBox33.Items.Add(data_row("acom"))

                        Next

                        ListBox33.Visible = True
                        ListBox33.BringToFront()

                    End If

                Else

                    ListBox33.Visible = False
                End If

            Catch ex As Exception

                ' Any database or conversion error is shown to the user, and the list is left in
                ' whatever state it had reached.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2043")

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Enter resolves the typed text at once by running the same logic as leaving the box. Escape
    ''' hides the list and clears the text.
    ''' </summary>
    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress

        If e.KeyChar = Chr(13) Then
            TextBox31_Leave(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            If ListBox33.Visible = True Then

                ListBox33.Visible = False

            ElseIf ListBox33.Visible = True Then

                ListBox33.Visible = False

            End If
            ' Clearing the text discards the partial entry. bas33 is not touched here, so it keeps
            ' the last chosen value.
            TextBox31.Text = ""


        End If


    End Sub

    ''' <summary>
    ''' Resolves the typed text to an account. No match sends the user back to correct it, one match
    ''' fills the box and bas33, and several matches open the list for choosing.
    ''' </summary>
    Private Sub TextBox31_Leave(sender As Object, e As EventArgs)

        Try

            Dim mySqlStr As String
            Dim mySqlAdp As SqlClient.SqlDataAdapter
            Dim myData As New DataSet


            Dim str As String = TextBox31.Text.Trim

            ListBox33.Items.Clear()


            ' There is nothing to resolve when the box is blank and no list is open. A blank box
            ' with the list still open is not skipped: the pattern becomes %% and every qualifying
            ' row is fetched.
            If str = "" And ListBox33.Visible = False Then

                Exit Sub
            End If


            mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
            mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
            mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")

            myData = New DataSet
            mySqlAdp.Fill(myData)

            Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

            ' No match: focus returns to the box with all its text selected, so the next keystroke
            ' replaces it.
            If cnt < 0 Then
                ListBox33.Visible = False
                TextBox31.Select()
                TextBox31.Focus()
                TextBox31.SelectAll()


            ElseIf cnt = "0" Then

                ' A single match replaces the typed fragment with the full acom value and records
                ' it in bas33. For example, a partial code 12 becomes the one stored code that
                ' contains it.
                data_row = myData.Tables(0).Rows(cnt)
                TextBox31.Text = data_row("acom")
                bas33 = data_row("acom")

                ListBox33.Visible = False

            ElseIf cnt > "0" Then

                For i As Integer = "0" To cnt

                    data_row = myData.Tables(0).Rows(i)
                    ListBox33.Items.Add(data_row("acom"))

                Next

                ListBox33.Visible = True
                ListBox33.BringToFront()
                ' Moving focus into the list fires ListBox33_Enter, which pre-selects the first
                ' item, so pressing Enter alone picks the top match.
                ListBox33.Select()
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2044")

        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen item into the box and bas33 while nfff is held at "1", so the Text
    ''' assignment does not start a new search. The flag must go back to "0" afterwards, or every
    ''' later search would stay switched off.
    ''' </summary>
    Private Sub ListBox33_DoubleClick(sender As Object, e As EventArgs) Handles ListBox33.DoubleClick

        nfff = "1"
        TextBox31.Text = ListBox33.SelectedItem
        bas33 = ListBox33.SelectedItem
        ListBox33.Visible = False
        nfff = "0"

    End Sub

    Private Sub ListBox33_Enter(sender As Object, e As EventArgs) Handles ListBox33.Enter

        ' The guard is needed because SetSelected(0, ...) on an empty list throws an
        ' ArgumentOutOfRangeException.
        If ListBox33.Items.Count >= 1 Then

            ListBox33.SetSelected(0, True)

        End If

    End Sub

    Private Sub ListBox33_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox33.KeyPress

        ' Enter in the list accepts the highlighted item exactly as a double-click does. Escape
        ' abandons the list and returns focus to the box with its text selected.
        If e.KeyChar = Chr(13) Then
            ListBox33_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox33.Visible = False
            TextBox31.Focus()
            TextBox31.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Runs the same type-ahead search as for TextBox31, feeding ListBox32 instead.
    ''' </summary>
    Private Sub TextBox30_TextChanged(sender As Object, e As EventArgs) Handles TextBox30.TextChanged

        If nfff = "0" Then

            Try

                Dim mySqlStr As String
                Dim mySqlAdp As SqlClient.SqlDataAdapter
                Dim myData As New DataSet


                Dim str As String = TextBox30.Text.Trim

                ListBox32.Items.Clear()


                If str <> "" Then


                    mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
                    mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
                    mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")

                    myData = New DataSet
                    mySqlAdp.Fill(myData)

                    Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

                    If cnt < 0 Then
                        TextBox30.Focus()
                        TextBox30.SelectionStart = TextBox30.Text.Length
                        TextBox30.SelectionLength = "0"
                        ListBox32.Visible = False

                    ElseIf cnt = "0" Then

                        data_row = myData.Tables(0).Rows(cnt)
                        ListBox32.Items.Add(data_row("acom"))

                        ListBox32.Visible = True
                        ListBox32.BringToFront()


                    ElseIf cnt > "0" Then

                        For i As Integer = "0" To cnt

                            data_row = myData.Tables(0).Rows(i)
                            ListBox32.Items.Add(data_row("acom"))

                        Next

                        ListBox32.Visible = True
                        ListBox32.BringToFront()

                    End If

                Else

                    ListBox32.Visible = False
                End If

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2045")

            End Try

        End If

    End Sub

    Private Sub TextBox30_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox30.KeyPress


        ' The keys work as for TextBox31. Escape clears the text, which runs this box's
        ' TextChanged with a blank value and keeps ListBox32 hidden.
        If e.KeyChar = Chr(13) Then
            TextBox30_Leave(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            If ListBox32.Visible = True Then

                ListBox32.Visible = False

            ElseIf ListBox32.Visible = True Then

                ListBox32.Visible = False

            End If
            TextBox30.Text = ""


        End If

    End Sub

    ''' <summary>
    ''' Resolves TextBox30 the same way as TextBox31_Leave, but stores a single match in bas34.
    ''' </summary>
    Private Sub TextBox30_Leave(sender As Object, e As EventArgs)

        Try

            Dim mySqlStr As String
            Dim mySqlAdp As SqlClient.SqlDataAdapter
            Dim myData As New DataSet


            Dim str As String = TextBox30.Text.Trim

            ListBox32.Items.Clear()


            ' A blank box with ListBox32 still open falls through and fetches every qualifying
            ' row.
            If str = "" And ListBox32.Visible = False Then

                Exit Sub
            End If


            mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
            mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
            mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")

            myData = New DataSet
            mySqlAdp.Fill(myData)

            Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

            If cnt < 0 Then
                ListBox32.Visible = False
                TextBox30.Select()
                TextBox30.Focus()
                TextBox30.SelectAll()


            ElseIf cnt = "0" Then

                data_row = myData.Tables(0).Rows(cnt)
                ' Setting Text here fires TextBox30_TextChanged while nfff is "0", which refills
                ' ListBox32 with the one match and shows it. Hiding the list after this
                ' assignment, not before, is what keeps it closed.
                TextBox30.Text = data_row("acom")
                bas34 = data_row("acom")

                ListBox32.Visible = False

            ElseIf cnt > "0" Then

                For i As Integer = "0" To cnt

                    data_row = myData.Tables(0).Rows(i)
                    ListBox32.Items.Add(data_row("acom"))

                Next

                ListBox32.Visible = True
                ListBox32.BringToFront()
                ' Focusing the list pre-selects its first item through ListBox32_Enter.
                ListBox32.Select()
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2046")

        End Try
    End Sub

    ''' <summary>
    ''' Stores the choice in bas34. ListBox32_KeyPress calls this on Enter.
    ''' </summary>
    Private Sub ListBox32_DoubleClick(sender As Object, e As EventArgs)

        nfff = "1"
        TextBox30.Text = ListBox32.SelectedItem
        bas34 = ListBox32.SelectedItem
        ListBox32.Visible = False
        nfff = "0"

    End Sub

    Private Sub ListBox32_Enter(sender As Object, e As EventArgs) Handles ListBox32.Enter

        If ListBox32.Items.Count >= 1 Then

            ListBox32.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape closes the list and hands focus back to TextBox30
    ''' with its text selected.
    ''' </summary>
    Private Sub ListBox32_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox32.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox32_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox32.Visible = False
            TextBox30.Focus()
            TextBox30.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox11 and m_sel, guarded by nfff like the other list
    ''' pickers.
    ''' </summary>
    Private Sub ListBox17_DoubleClick(sender As Object, e As EventArgs) Handles ListBox17.DoubleClick

        nfff = "1"
        TextBox11.Text = ListBox17.SelectedItem
        m_sel = ListBox17.SelectedItem
        ListBox17.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox173 and bas410 under the nfff guard.
    ''' </summary>
    Private Sub ListBox46_DoubleClick(sender As Object, e As EventArgs) Handles ListBox46.DoubleClick

        nfff = "1"
        TextBox173.Text = ListBox46.SelectedItem
        bas410 = ListBox46.SelectedItem
        ListBox46.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox106 and bas163 under the nfff guard.
    ''' </summary>
    Private Sub Listbox42_DoubleClick(sender As Object, e As EventArgs) Handles ListBox42.DoubleClick

        nfff = "1"
        TextBox106.Text = ListBox42.SelectedItem
        bas163 = ListBox42.SelectedItem
        ListBox42.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Each Enter handler in this group pre-selects the first item when the list has any, so
    ''' keyboard users can accept the top entry at once.
    ''' </summary>
    Private Sub ListBox17_Enter(sender As Object, e As EventArgs) Handles ListBox17.Enter

        If ListBox17.Items.Count >= 1 Then

            ListBox17.SetSelected(0, True)

        End If

    End Sub

    Private Sub ListBox46_Enter(sender As Object, e As EventArgs) Handles ListBox46.Enter

        If ListBox46.Items.Count >= 1 Then

            ListBox46.SetSelected(0, True)

        End If

    End Sub

    Private Sub Listbox42_Enter(sender As Object, e As EventArgs) Handles ListBox42.Enter

        If ListBox42.Items.Count >= 1 Then

            ListBox42.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox35 and bas40 under the nfff guard.
    ''' </summary>
    Private Sub ListBox35_DoubleClick(sender As Object, e As EventArgs) Handles ListBox35.DoubleClick

        nfff = "1"
        TextBox35.Text = ListBox35.SelectedItem
        bas40 = ListBox35.SelectedItem
        ListBox35.Visible = False
        nfff = "0"

    End Sub

    Private Sub ListBox35_Enter(sender As Object, e As EventArgs) Handles ListBox35.Enter

        If ListBox35.Items.Count >= 1 Then

            ListBox35.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox35 with its text
    ''' selected.
    ''' </summary>
    Private Sub ListBox35_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox35.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox35_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox35.Visible = False
            TextBox35.Focus()
            TextBox35.SelectAll()

        End If


    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox169 and bas39 under the nfff guard.
    ''' </summary>
    Private Sub ListBox21_DoubleClick(sender As Object, e As EventArgs) Handles ListBox21.DoubleClick

        nfff = "1"
        TextBox169.Text = ListBox21.SelectedItem
        bas39 = ListBox21.SelectedItem
        ListBox21.Visible = False
        nfff = "0"

    End Sub

    Private Sub ListBox21_Enter(sender As Object, e As EventArgs) Handles ListBox21.Enter

        If ListBox21.Items.Count >= 1 Then

            ListBox21.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox169.
    ''' </summary>
    Private Sub ListBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox21.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox21_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox21.Visible = False
            TextBox169.Focus()
            TextBox169.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox11.
    ''' </summary>
    Private Sub ListBox17_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox17.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox17_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox17.Visible = False
            TextBox11.Focus()
            TextBox11.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox173.
    ''' </summary>
    Private Sub ListBox46_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox46.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox46_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox46.Visible = False
            TextBox173.Focus()
            TextBox173.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox124 and bas249 under the nfff guard.
    ''' </summary>
    Private Sub Listbox4_DoubleClick(sender As Object, e As EventArgs) Handles ListBox4.DoubleClick

        nfff = "1"
        TextBox124.Text = ListBox4.SelectedItem
        bas249 = ListBox4.SelectedItem
        ListBox4.Visible = False
        nfff = "0"

    End Sub

    Private Sub Listbox4_Enter(sender As Object, e As EventArgs) Handles ListBox4.Enter

        If ListBox4.Items.Count >= 1 Then

            ListBox4.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox124.
    ''' </summary>
    Private Sub Listbox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox4.KeyPress

        If e.KeyChar = Chr(13) Then
            Listbox4_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox4.Visible = False
            TextBox124.Focus()
            TextBox124.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox106.
    ''' </summary>
    Private Sub Listbox42_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox42.KeyPress

        If e.KeyChar = Chr(13) Then
            Listbox42_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox42.Visible = False
            TextBox106.Focus()
            TextBox106.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Type-ahead for TextBox104 with one extra step: an exact-match query runs first, so the list
    ''' stays closed once the text is exactly one account code.
    ''' </summary>
    Private Sub TextBox104_TextChanged(sender As Object, e As EventArgs) Handles TextBox104.TextChanged

        If nfff = "0" Then

            Try

                Dim mySqlStr As String
                Dim mySqlAdp As SqlClient.SqlDataAdapter
                Dim myData As New DataSet


                Dim str As String = TextBox104.Text.Trim

                ListBox3.Items.Clear()


                If str.Length < 0 Then
                    ListBox3.Visible = False
                    Exit Sub


                End If


                ' This query compares acom exactly, unlike the LIKE searches. cnt22 is 0 only when
                ' exactly one row carries this exact code.
                mySqlStr = "select * from treetable where acom = @acom AND aend = '3' AND cchek = '0' order by aname asc"
                mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
                mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", str)

                myData = New DataSet
                mySqlAdp.Fill(myData)
                Dim cnt22 As Integer = myData.Tables(0).Rows.Count - 1

                ' An exact single match means the box already holds a full code, for example after
                ' TextBox104_Leave filled it in. The search stops here and the list is hidden
                ' rather than reopened.
                If cnt22 = "0" Then
                    ListBox3.Visible = False

                    Exit Sub

                End If

                ' The exact-match query above still runs for a blank box. Only this test keeps the
                ' LIKE search from fetching every row.
                If str <> "" Then


                    mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
                    mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
                    mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")


                    myData = New DataSet
                    mySqlAdp.Fill(myData)

                    Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

                    If cnt < 0 Then
                        TextBox104.Focus()
                        TextBox104.SelectionStart = TextBox104.Text.Length
                        TextBox104.SelectionLength = "0"
                        ListBox3.Visible = False

                    ElseIf cnt >= "0" Then

                        ' Unlike the other TextChanged handlers, one match is listed the same way
                        ' as many, since cnt >= 0 covers both.
                        For i As Integer = "0" To cnt

                            data_row = myData.Tables(0).Rows(i)
                            ListBox3.Items.Add(data_row("acom"))

                        Next

                        ListBox3.Visible = True
                        ListBox3.BringToFront()

                    End If

                Else

                    ListBox3.Visible = False
                End If

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1336")

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Enter resolves through TextBox104_Leave, which is also bound to the box's Leave event.
    ''' Escape hides ListBox3 and clears the text.
    ''' </summary>
    Private Sub TextBox104_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox104.KeyPress

        If e.KeyChar = Chr(13) Then
            TextBox104_Leave(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            If ListBox3.Visible = True Then

                ListBox3.Visible = False

            ElseIf ListBox3.Visible = True Then

                ListBox3.Visible = False

            End If
            TextBox104.Text = ""


        End If

    End Sub

    ''' <summary>
    ''' Resolves TextBox104 into bas183 using the same three-way rule as the other Leave handlers.
    ''' </summary>
    Private Sub TextBox104_Leave(sender As Object, e As EventArgs) Handles TextBox104.Leave

        Try

            Dim mySqlStr As String
            Dim mySqlAdp As SqlClient.SqlDataAdapter
            Dim myData As New DataSet


            Dim str As String = TextBox104.Text.Trim

            ListBox3.Items.Clear()


            ' A blank box with ListBox3 still open is not skipped, so the %% pattern lists every
            ' qualifying row.
            If str = "" And ListBox3.Visible = False Then

                Exit Sub
            End If


            mySqlStr = "select * from treetable where acom like @acom AND aend = '3' AND cchek = '0' order by aname asc"
            mySqlAdp = New SqlClient.SqlDataAdapter(mySqlStr, CSUD)
            mySqlAdp.SelectCommand.Parameters.AddWithValue("@acom", "%" & str & "%")

            myData = New DataSet
            mySqlAdp.Fill(myData)

            Dim cnt As Integer = myData.Tables(0).Rows.Count - 1

            If cnt < 0 Then
                ListBox3.Visible = False
                TextBox104.Select()
                TextBox104.Focus()
                TextBox104.SelectAll()


            ElseIf cnt = "0" Then

                data_row = myData.Tables(0).Rows(cnt)
                ' This assignment re-enters TextBox104_TextChanged. Its exact-match check finds
                ' one row and hides ListBox3 without searching again, and the next line stores the
                ' code in bas183.
                TextBox104.Text = data_row("acom")
                bas183 = data_row("acom")
                ListBox3.Visible = False

            ElseIf cnt > "0" Then

                For i As Integer = "0" To cnt

                    data_row = myData.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row("acom"))

                Next

                ListBox3.Visible = True
                ListBox3.BringToFront()
                ' Focusing the list pre-selects its first item through Listbox3_Enter.
                ListBox3.Select()
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1335")

        End Try

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox12 and m_sdis_s under the nfff guard.
    ''' </summary>
    Private Sub ListBox16_DoubleClick(sender As Object, e As EventArgs) Handles ListBox16.DoubleClick

        nfff = "1"
        TextBox12.Text = ListBox16.SelectedItem
        m_sdis_s = ListBox16.SelectedItem
        ListBox16.Visible = False
        nfff = "0"

    End Sub

    ''' <summary>
    ''' Writes the chosen item into TextBox171 and bas411 under the nfff guard.
    ''' </summary>
    Private Sub ListBox47_DoubleClick(sender As Object, e As EventArgs) Handles ListBox47.DoubleClick

        nfff = "1"
        TextBox171.Text = ListBox47.SelectedItem
        bas411 = ListBox47.SelectedItem
        ListBox47.Visible = False
        nfff = "0"

    End Sub

    Private Sub ListBox47_Enter(sender As Object, e As EventArgs) Handles ListBox47.Enter

        If ListBox47.Items.Count >= 1 Then

            ListBox47.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox171.
    ''' </summary>
    Private Sub ListBox47_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox47.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox47_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox47.Visible = False
            TextBox171.Focus()
            TextBox171.SelectAll()

        End If

    End Sub

    Private Sub ListBox16_Enter(sender As Object, e As EventArgs) Handles ListBox16.Enter

        If ListBox16.Items.Count >= 1 Then

            ListBox16.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape returns focus to TextBox12.
    ''' </summary>
    Private Sub ListBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox16.KeyPress

        If e.KeyChar = Chr(13) Then
            ListBox16_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox16.Visible = False
            TextBox12.Focus()
            TextBox12.SelectAll()

        End If

    End Sub
    ''' <summary>
    ''' Stores the choice in bas183, the same field TextBox104_Leave fills on a single match. The
    ''' nfff guard stops TextBox104_TextChanged from searching on this assignment.
    ''' </summary>
    Private Sub Listbox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick

        nfff = "1"
        TextBox104.Text = ListBox3.SelectedItem
        bas183 = ListBox3.SelectedItem
        ListBox3.Visible = False
        nfff = "0"

    End Sub

    Private Sub Listbox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter

        If ListBox3.Items.Count >= 1 Then

            ListBox3.SetSelected(0, True)

        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the highlighted item. Escape closes ListBox3 and returns focus to TextBox104
    ''' with its text selected.
    ''' </summary>
    Private Sub Listbox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress

        If e.KeyChar = Chr(13) Then
            Listbox3_DoubleClick(sender, e)
        End If

        If e.KeyChar = Chr(27) Then

            ListBox3.Visible = False
            TextBox104.Focus()
            TextBox104.SelectAll()

        End If

    End Sub

End Class
