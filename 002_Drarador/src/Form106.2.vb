' Implements Form106's type-ahead search fields against the treetable1 and treetable tables. Each
' text box's TextChanged runs an exact query, then a LIKE query. It either settles the text when
' exactly one row matches or fills a list box with candidates, and list box double-click, Enter
' and Esc move a choice back into the text box. After each search, and on the first combo box
' selection after a reset, r_press clears the other fields so only one criterion stays filled,
' while in_reset and cc1–cc3 stop the cascaded change events from resetting again. delet_llib
' empties a named table.
Imports System.Data.SqlClient

Imports System.Data
Imports System.Drawing.Printing
Partial Public Class Form106
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the TextBox2 and ListBox2 handlers below are
    ''' wired to these controls.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' SQL text shared by the TextBox1 and TextBox2 searches; each search overwrites it before use.
    ''' </summary>
    Dim strSQL1 As String
    ''' <summary>
    ''' Arm flags for the ComboBox1, ComboBox2 and ComboBox5 handlers: 1 means the next selection
    ''' resets other fields, 0 means it only records n_press.
    ''' </summary>
    Dim cc1, cc2, cc3 As Integer
    ''' <summary>
    ''' True while r_press runs, so resets raised by its own control clears return at once instead
    ''' of nesting.
    ''' </summary>
    Dim in_reset As Boolean


    ''' <summary>
    ''' Resolves TextBox4 in three steps: exact mnumber, then exact trem1, then trem1 substring,
    ''' each limited to mchek = 1.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim pname As String
        Dim ss_name, s_name As String

        Try

            pname = TextBox4.Text.Trim

            ' Exit Sub still runs Finally, so emptying TextBox4 outside a reset triggers the mode
            ' 2 reset.
            If pname = "" Then
                Exit Sub
            End If

            query20 = "select * from treetable1 where mnumber = @pname AND mchek = 1 "

            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set20 = New DataSet()


            data_adapter20.Fill(data_set20)

            ' kk20 is the last row index: one row gives 0, no rows -1, three rows 2, so kk20 = 0
            ' means exactly one match.
            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 = 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                ' When trem1 differs from the typed number, this assignment raises TextChanged
                ' again and reruns this lookup on the trem1 value.
                TextBox4.Text = data_row20("trem1")
                ListBox4.Visible = False

                Exit Sub

            End If

            ' Reached when mnumber matched no row or more than one.
            query20 = "select * from treetable1 where trem1 = @pname AND mchek = 1 "

            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set20 = New DataSet()


            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 = 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                TextBox4.Text = data_row20("trem1")
                ListBox4.Visible = False

                Exit Sub

            End If

            ' Rows are ordered by mname, not trem1, which limits the de-duplication below.
            query20 = "select * from treetable1 where trem1 like '%' + @pname + '%' AND mchek = 1 order by mname asc"

            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set20 = New DataSet()

            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 < 0 Then
                ListBox4.Items.Clear()
                ListBox4.Visible = False
                Exit Sub
            ElseIf kk20 >= 0 Then

                ListBox4.Items.Clear()

                ' Each name is compared only with the previously added one, so trem1 values A, A,
                ' B, A produce the list A, B, A.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then

                        s_name = data_row20("trem1")
                        ListBox4.Items.Add(s_name)
                        ss_name = s_name

                    Else
                        s_name = data_row20("trem1")
                        If s_name <> ss_name Then
                            ListBox4.Items.Add(s_name)
                            ss_name = s_name
                        End If

                    End If

                Next i

                ListBox4.Visible = True
                ListBox4.BringToFront()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2788")
        Finally
            ' Runs on every exit, including the early ones: mode 2 keeps TextBox3 and TextBox4,
            ' then TextBox3 is emptied here as well.
            n_press = 2
            r_press(n_press)
            TextBox3.Text = ""
        End Try
    End Sub

    Private Sub ListBox4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.DoubleClick
        ' Setting the text reruns TextBox4_TextChanged, which can refill and show ListBox4; the
        ' hide and clear below run after it and close the list.
        TextBox4.Text = ListBox4.SelectedItem
        ListBox4.Visible = False

        ListBox4.Items.Clear()

    End Sub

    Private Sub ListBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.Enter
        If ListBox4.Items.Count >= 1 Then
            ' Preselects the first item so Enter takes it; with a single item, it goes straight
            ' into TextBox4, which reruns the lookup.
            ListBox4.SetSelected(0, True)
            If ListBox4.Items.Count = 1 Then
                ListBox4.SetSelected(0, True)
                ListBox4.Visible = False

                TextBox4.Text = ListBox4.SelectedItem

            End If
        End If

    End Sub

    Private Sub ListBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox4.KeyPress

        ' Enter (13) acts as a double-click; Esc (27) only hides the list, keeping its items, and
        ' returns to TextBox4 with its text selected.
        If e.KeyChar = ChrW(13) Then
            ListBox4_DoubleClick(sender, e)

        End If
        If e.KeyChar = ChrW(27) Then

            ListBox4.Visible = False
            TextBox4.Focus()
            TextBox4.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Lists every trem1 from rows with mchek 1, 4 or 5, ignoring the typed text; empty names are
    ''' skipped and adjacent repeats collapsed as in the TextBox4 search.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

        Dim tempstr, ss_name, s_name As String

        Try

            tempstr = TextBox4.Text.Trim

            ListBox4.Items.Clear()

            query20 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mname asc"

            data_adapter20 = New SqlDataAdapter(query20, CSUD)

            data_set20 = New DataSet()


            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1


            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                If i = 0 Then


                    ' A DBNull trem1 cannot convert to String, so such a row ends the fill in the
                    ' message box below.
                    s_name = data_row20("trem1")
                    ' If the first name is empty, ss_name stays Nothing, which VB compares equal
                    ' to "", so the next non-empty name is still added.
                    If s_name <> "" Then
                        ListBox4.Items.Add(s_name)
                        ss_name = s_name
                    End If


                Else
                    s_name = data_row20("trem1")
                    If s_name <> "" Then
                        If s_name <> ss_name Then
                            ListBox4.Items.Add(s_name)
                            ss_name = s_name
                        End If
                    End If

                End If

            Next i

            ListBox4.Visible = True
            ListBox4.BringToFront()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2789")
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only the first selection after r_press armed cc1 resets; mode 1 leaves cc1 at 0, so
        ' later ComboBox1 selections only set n_press.
        If cc1 = 1 Then
            n_press = 1
            r_press(n_press)
            cc1 = 0
        End If
        n_press = 1
    End Sub

    ''' <summary>
    ''' Clears every search field except the one named by t1: 1 keeps ComboBox1, 2 keeps TextBox3
    ''' and TextBox4, 4 keeps TextBox1, 5 keeps ComboBox2, 6 keeps TextBox2. Mode 3 and any other
    ''' value do nothing. Clearing a text box that still holds text raises its TextChanged. Those
    ''' handlers return early on empty text, and their own reset in Finally is skipped while a
    ''' reset is already running.
    ''' </summary>
    Sub r_press(ByVal t1 As Integer)
        If in_reset Then
            Exit Sub
        End If
        in_reset = True
        Try
            If t1 = 1 Then
                TextBox3.Text = ""
                ListBox3.Visible = False

                TextBox4.Text = ""
                ListBox4.Visible = False

                TextBox1.Text = ""
                ListBox1.Visible = False

                TextBox2.Text = ""
                ListBox2.Visible = False

                ' Holding cc2 at 0 while ComboBox2 is cleared keeps its handler from resetting if
                ' the clear raises SelectedIndexChanged; setting it to 1 re-arms it.
                cc2 = 0
                ComboBox2.Text = ""
                cc2 = 1

                cc3 = 0
                ComboBox5.Text = ""
                cc3 = 1


            ElseIf t1 = 2 Then

                TextBox1.Text = ""
                ListBox1.Visible = False

                TextBox2.Text = ""
                ListBox2.Visible = False

                cc2 = 0
                ComboBox2.Text = ""
                cc2 = 1

                cc1 = 0
                ComboBox1.Text = ""
                cc1 = 1

                cc3 = 0
                ComboBox5.Text = ""
                cc3 = 1


            ElseIf t1 = 3 Then

            ElseIf t1 = 4 Then

                TextBox3.Text = ""
                ListBox3.Visible = False

                TextBox4.Text = ""
                ListBox4.Visible = False

                TextBox2.Text = ""
                ListBox2.Visible = False

                cc2 = 0
                ComboBox2.Text = ""
                cc2 = 1

                cc1 = 0
                ComboBox1.Text = ""
                cc1 = 1


                cc3 = 0
                ComboBox5.Text = ""
                cc3 = 1

            ElseIf t1 = 5 Then


                TextBox3.Text = ""
                ListBox3.Visible = False

                TextBox4.Text = ""
                ListBox4.Visible = False

                TextBox1.Text = ""
                ListBox1.Visible = False

                TextBox2.Text = ""
                ListBox2.Visible = False


                cc1 = 0
                ComboBox1.Text = ""
                cc1 = 1

                cc3 = 0
                ComboBox5.Text = ""
                cc3 = 1

            ElseIf t1 = 6 Then


                TextBox3.Text = ""
                ListBox3.Visible = False

                TextBox4.Text = ""
                ListBox4.Visible = False

                TextBox1.Text = ""
                ListBox1.Visible = False

                cc2 = 0
                ComboBox2.Text = ""
                cc2 = 1

                cc1 = 0
                ComboBox1.Text = ""
                cc1 = 1


                cc3 = 0
                ComboBox5.Text = ""
                cc3 = 1

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2790")
        Finally
            ' Cleared in Finally so a failed clear cannot leave every later reset disabled.
            in_reset = False
        End Try

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Emptying TextBox1 raises its TextChanged, which exits early and then runs the mode 4
        ' reset from its Finally.
        If e.KeyChar = ChrW(27) Then
            TextBox1.Text = ""
            ListBox1.Items.Clear()
            ListBox1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Type-ahead on mcom for rows with mchek 2 or 3: one exact match closes the list, otherwise
    ''' substring matches are listed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Try

            If TextBox1.Text.Trim = "" Then
                Exit Sub
            End If
            ListBox1.Items.Clear()

            Dim pname As String
            pname = TextBox1.Text.Trim

            Dim kk1 As Integer

            ' AND binds before OR, so this reads (mcom = p and mchek = 2) or (mcom = p and mchek =
            ' 3).
            strSQL1 = "select * from treetable1 where mcom = @pname and  mchek = 2 or mcom = @pname and mchek = 3 order by mname asc"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = 0
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' Exactly one exact match hides the list and skips the substring search; the typed
            ' text is kept as is.
            If kk1 = 0 Then

                ListBox1.Visible = False
                Exit Sub

            End If

            strSQL1 = "select * from treetable1 where mcom like '%' + @pname + '%' and  mchek = 2 or mcom like '%' + @pname + '%' and mchek = 3 order by mname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1


            ' No substring match hides the list and puts the caret at the end so typing continues.
            If kk1 < 0 Then
                ListBox1.Visible = False
                TextBox1.Focus()
                TextBox1.SelectionStart = TextBox1.Text.Length
                Exit Sub
            ElseIf kk1 = 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                ListBox1.Items.Add(data_row1("mcom"))
                ListBox1.Visible = True
                ListBox1.BringToFront()

            ElseIf kk1 > 0 Then

                For i = 0 To kk1

                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox1.Items.Add(data_row1("mcom"))

                Next i

                ListBox1.Visible = True
                ListBox1.BringToFront()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2790")
        Finally
            ' Mode 4 keeps only TextBox1; runs on every exit, including an empty text.
            n_press = 4
            r_press(n_press)
        End Try

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Same arming as ComboBox1 with cc2 and mode 5; mode 5 leaves cc2 at 0 until another reset
        ' re-arms it.
        If cc2 = 1 Then
            n_press = 5
            r_press(n_press)
            cc2 = 0
        End If
        n_press = 5
    End Sub


    Private Sub ListBox2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        ' Setting the text reruns TextBox2_TextChanged; the hide and clear below close whatever
        ' list it shows.
        TextBox2.Text = ListBox2.SelectedItem
        ListBox2.Visible = False

        ListBox2.Items.Clear()

    End Sub

    Private Sub ListBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.Enter
        ' Preselects the first item; a single item is copied straight into TextBox2, which reruns
        ' its search.
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False

                TextBox2.Text = ListBox2.SelectedItem

            End If
        End If


    End Sub

    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox2.KeyPress

        ' Enter (13) acts as a double-click; Esc (27) hides the list and returns to TextBox2 with
        ' its text selected.
        If e.KeyChar = ChrW(13) Then
            ListBox2_DoubleClick(sender, e)
        End If


        If e.KeyChar = ChrW(27) Then

            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()

        End If

    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Emptying TextBox2 makes its TextChanged exit early and run the mode 6 reset from
        ' Finally.
        If e.KeyChar = ChrW(27) Then
            TextBox2.Text = ""
            ListBox2.Items.Clear()
            ListBox2.Visible = False

        End If

    End Sub


    ''' <summary>
    ''' Same flow as TextBox1_TextChanged, on acom in treetable for rows with cchek = 1 ordered by
    ''' aname; Finally applies mode 6, keeping only TextBox2.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        Try

            If TextBox2.Text.Trim = "" Then
                Exit Sub
            End If
            ListBox2.Items.Clear()

            Dim pname As String
            pname = TextBox2.Text.Trim

            Dim kk1 As Integer

            strSQL1 = "select * from treetable where acom = @pname and cchek = 1 order by aname asc"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = 0
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 = 0 Then

                ListBox2.Visible = False
                Exit Sub

            End If

            strSQL1 = "select * from treetable where acom like '%' + @pname + '%' and cchek = 1 order by aname asc"

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@pname", pname)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1


            If kk1 < 0 Then
                ListBox2.Visible = False
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
                Exit Sub
            ElseIf kk1 = 0 Then

                data_row1 = data_set1.Tables(0).Rows(kk1)
                ListBox2.Items.Add(data_row1("acom"))
                ListBox2.Visible = True
                ListBox2.BringToFront()

            ElseIf kk1 > 0 Then

                For i = 0 To kk1

                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox2.Items.Add(data_row1("acom"))

                Next i

                ListBox2.Visible = True
                ListBox2.BringToFront()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2790")
        Finally
            n_press = 6
            r_press(n_press)
        End Try

    End Sub


    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Mode 2 also clears ComboBox5, so the selected text is saved first and written back
        ' after; cc3 is 0 by then, so a SelectedIndexChanged from the restore only sets n_press.
        If cc3 = 1 Then
            Dim keep_text As String = ComboBox5.GetItemText(ComboBox5.SelectedItem)
            n_press = 2
            r_press(n_press)
            cc3 = 0
            ComboBox5.Text = keep_text
        End If
        n_press = 2

    End Sub

    ''' <summary>
    ''' Deletes every row of the named table; the name is concatenated into the SQL text unchanged,
    ''' so it must be a bare table name.
    ''' </summary>
    Sub delet_llib(ByVal table_name As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Opened before the Try, so a failure to connect reaches the caller without the message
        ' box; once open, Finally closes it whether or not the delete succeeds.
        oCmd.Connection.Open()

        Dim str_delete_lib As String = "delete from " & table_name

        Dim command_delete_lib As New SqlCommand(str_delete_lib, oCmd.Connection)

        Try
            command_delete_lib.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2793")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
