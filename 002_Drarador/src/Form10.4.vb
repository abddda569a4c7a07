' Lets the user pick an acom value from treetable through type-ahead lists, then writes the value
' chosen in TextBox17 into the last_mer column of treetable1 for several mchek values. Each picker
' pairs a text box with a list box. TextChanged and Leave query treetable (aend '3' for
' TextBox17/ListBox5, aend '1' for TextBox22/ListBox6) and fill the list. A double-click, the
' Enter key or focusing a one-item list copies the choice back into the text box. The query
' handlers all reuse the strSQL2, data_adapter2, data_set2, kk2 and data_row2 fields, so each
' search replaces the previous result, and Button5 collects failures of its update_record10 calls
' through update_record10_failed.
Imports System.Data.SqlClient

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by update_record10 when its statement throws. Button5_Click clears it before a batch and
    ''' reads it afterwards, so it reflects only the calls made since the last reset.
    ''' </summary>
    Private update_record10_failed As Boolean

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try

            ' A blank or whitespace-only entry changes no rows and shows no message.
            If TextBox17.Text.Trim = "" Then
                Exit Sub
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            update_record10_failed = False

            ' Each call opens its own connection and commits on its own. If the third call fails,
            ' the first two updates stay in the database and the remaining calls still run. Rows
            ' whose mchek is 2 or 3 are not in this list.
            Call update_record10("treetable1", "last_mer", TextBox17.Text.Trim, "mchek", "1")

            Call update_record10("treetable1", "last_mer", TextBox17.Text.Trim, "mchek", "4")
            Call update_record10("treetable1", "last_mer", TextBox17.Text.Trim, "mchek", "5")
            Call update_record10("treetable1", "last_mer", TextBox17.Text.Trim, "mchek", "6")
            Call update_record10("treetable1", "last_mer", TextBox17.Text.Trim, "mchek", "7")

            ' This message appears only when none of the five calls reported a database error.
            ' update_record10 reports its own errors rather than passing them up.
            If update_record10_failed Then
                Exit Sub
            End If
            MsgBox("تم تعديل الكل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5406")

        Finally
            ' Runs on every exit, including the blank-text return, so the wait cursor never stays
            ' after the handler ends.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub
    Public Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' oCmd only holds the new connection; the statement itself runs through sqlCom on that
        ' same connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim strsql As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"

        Dim sqlCom As New SqlCommand(strsql, oCmd.Connection)
        sqlCom.Parameters.AddWithValue("@t2", t2)
        sqlCom.Parameters.AddWithValue("@t4", t4)

        ' Opening inside the Try means a connection failure also sets update_record10_failed and
        ' shows the A5407 message instead of reaching the caller.
        Try
            oCmd.Connection.Open()
            sqlCom.ExecuteNonQuery()
        Catch ex As Exception
            update_record10_failed = True
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5407")
        Finally
            ' Close runs whether or not the statement succeeded, so no call leaves its connection
            ' open.
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Skipped while ff_lodd1 is 2, so radio changes made in that state leave L_bas788 as it was.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton10.CheckedChanged

        If ff_lodd1 <> 2 Then
            ' Works with RadioButton9_CheckedChanged, since switching fires both handlers.
            ' Checking RadioButton10 gives "" from this handler and "" from RadioButton9's
            ' unchecked branch, while checking RadioButton9 ends with "1".
            If RadioButton10.Checked = True Then
                L_bas788 = ""
            Else
                L_bas788 = "1"
            End If
        End If
    End Sub

    Private Sub RadioButton9_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton9.CheckedChanged

        If ff_lodd1 <> 2 Then
            If RadioButton9.Checked = True Then
                L_bas788 = "1"
            Else
                L_bas788 = ""
            End If
        End If
    End Sub

    Private Sub ListBox3_DoubleClick(sender As Object, e As EventArgs) Handles ListBox3.DoubleClick
        Try
            TextBox13.Text = ListBox3.SelectedItem
            ListBox3.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5002")
        End Try
    End Sub

    ''' <summary>
    ''' On focus the first item is preselected so Enter picks it. A one-item list is taken at once:
    ''' it is hidden and its item copied into TextBox13 without further input.
    ''' </summary>
    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
        If ListBox3.Items.Count >= 1 Then
            ListBox3.SetSelected(0, True)
            If ListBox3.Items.Count = 1 Then
                ListBox3.SetSelected(0, True)
                ListBox3.Visible = False
                TextBox13.Text = ListBox3.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox3.KeyPress
        ' Enter reuses the double-click path so keyboard and mouse selection behave the same.
        ' Escape hides the list and returns to TextBox13 with its text selected for retyping.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox3_DoubleClick(sender, e)
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox3.Visible = False
            TextBox13.Focus()
            TextBox13.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same two-step search as TextBox17_TextChanged when focus leaves, but ends
    ''' differently. Zero matches clear TextBox17 and keep focus on it, and any matches move focus
    ''' into ListBox5 so the user picks one.
    ''' </summary>
    Private Sub TextBox17_Leave(sender As Object, e As EventArgs) Handles TextBox17.Leave
        Try
            Dim bas2 As String
            ListBox5.Items.Clear()
            bas2 = TextBox17.Text.Trim
            If bas2 = "" Then
                ListBox5.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom = @bas2 AND cchek <> 2 and aend='3' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the index of the last row, the row count minus one, so -1 means no rows and 0
            ' means exactly one.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' An exact acom match with exactly one row is taken as settled, so the list is hidden
            ' and the broader search skipped. With two exact rows (kk2 = 1) the code falls through
            ' to the contains search.
            If kk2 = 0 Then
                ListBox5.Visible = False
                Exit Sub
            End If


            If bas2 <> "" Then
                ' The contains search overwrites data_set2 and kk2, so the list shows every acom
                ' holding the text; typing "12" lists both "120" and "3124".
                strSQL2 = "select * from treetable where acom like '%' + @bas2 + '%' AND cchek <> 2 and aend='3' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
            End If

            Dim rrss2 As Integer
            ' With no contains match the typed text is discarded. Clearing the text also raises
            ' TextBox17_TextChanged with blank input, which hides ListBox5 again.
            If kk2 < 0 Then
                TextBox17.Focus()
                TextBox17.SelectAll()
                ListBox5.Visible = False
                TextBox17.Text = ""
                Exit Sub

            ElseIf kk2 >= 0 Then
                For rrss2 = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(rrss2)
                    ListBox5.Items.Add(data_row2.Item("acom"))
                Next
                ListBox5.Visible = True
                ListBox5.BringToFront()
                ' Moving focus into ListBox5 raises ListBox5_Enter, which preselects the first
                ' item or picks a sole item.
                ListBox5.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5403")
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the suggestions on every change. Unlike the Leave handler it never moves focus or
    ''' clears the text, and an empty contains result just hides the list.
    ''' </summary>
    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged
        Try
            Dim bas2 As String
            bas2 = TextBox17.Text.Trim

            ListBox5.Items.Clear()
            If bas2 = "" Then
                ListBox5.Visible = False
                Exit Sub
            End If

            If bas2 <> "" Then
                strSQL2 = "select * from treetable where acom = @bas2 AND cchek <> 2 and aend='3' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' This is the same single-exact-match shortcut as in the Leave handler. It returns
                ' before bas786 is set, so bas786 keeps its earlier value in that case.
                If kk2 = 0 Then
                    ListBox5.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from treetable where acom like '%' + @bas2 + '%' AND cchek <> 2 and aend='3' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim rrss2 As Integer
                If kk2 >= 0 Then
                    If kk2 >= 0 Then
                        For rrss2 = 0 To kk2 Step 1
                            data_row2 = data_set2.Tables(0).Rows(rrss2)
                            ListBox5.Items.Add(data_row2.Item("acom"))
                        Next
                        ListBox5.Visible = True
                        ListBox5.BringToFront()
                    End If
                Else
                    ListBox5.Visible = False
                End If
            End If
            ' Reached only when the text is non-blank and the exact search did not return exactly
            ' one row.
            bas786 = TextBox17.Text.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5402")
        End Try

    End Sub
    ''' <summary>
    ''' Enter hands focus to ListBox5 so its Enter handler can preselect an item. Escape clears the
    ''' text, which also raises TextChanged with blank input.
    ''' </summary>
    Private Sub TextBox17_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox5.Select()
            ListBox5.Focus()
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox17.Text = ""
            ListBox5.Visible = False
        End If
    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click
        Try
            ListBox5.Items.Clear()

            ' Lists every aend '3' row whose cchek is not 2, ordered by fraction instead of by
            ' name and with no text filter. Focus is not moved into the list.
            strSQL2 = "select * from treetable where cchek <> 2 and aend='3' order by fraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim rrss2 As Integer
            If kk2 >= 0 Then
                If kk2 >= 0 Then
                    For rrss2 = 0 To kk2 Step 1
                        data_row2 = data_set2.Tables(0).Rows(rrss2)

                        ListBox5.Items.Add(data_row2.Item("acom"))
                    Next
                    ListBox5.Visible = True
                    ListBox5.BringToFront()
                End If
            Else
                ListBox5.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5404")
        End Try

    End Sub

    Private Sub ListBox5_DoubleClick(sender As Object, e As EventArgs) Handles ListBox5.DoubleClick
        Try

            ' The assignment raises TextBox17_TextChanged, which may refill and show ListBox5 with
            ' matches for the chosen value. The next line then hides it in every case.
            TextBox17.Text = ListBox5.SelectedItem
            ListBox5.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5405")
        End Try
    End Sub

    ''' <summary>
    ''' Here the list is hidden before TextBox17 is assigned, so TextBox17_TextChanged runs last and
    ''' decides visibility. The list stays hidden only when the chosen acom has exactly one exact
    ''' row.
    ''' </summary>
    Private Sub ListBox5_Enter(sender As Object, e As EventArgs) Handles ListBox5.Enter
        If ListBox5.Items.Count >= 1 Then
            ListBox5.SetSelected(0, True)
            If ListBox5.Items.Count = 1 Then
                ListBox5.SetSelected(0, True)
                ListBox5.Visible = False
                TextBox17.Text = ListBox5.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox5.KeyPress
        ' Enter reuses the double-click path. Escape hides the list and selects TextBox17's text
        ' for retyping.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox5_DoubleClick(sender, e)
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox5.Visible = False
            TextBox17.Focus()
            TextBox17.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors TextBox17_TextChanged for TextBox22 and ListBox6, restricted to aend '1' rows, and
    ''' it does not store the text in bas786.
    ''' </summary>
    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        Try
            Dim bas2 As String
            bas2 = TextBox22.Text.Trim

            ListBox6.Items.Clear()
            If bas2 = "" Then
                ListBox6.Visible = False
                Exit Sub
            End If

            If bas2 <> "" Then
                strSQL2 = "select * from treetable where acom = @bas2 AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 = 0 Then
                    ListBox6.Visible = False
                    Exit Sub
                End If

                strSQL2 = "select * from treetable where acom like '%' + @bas2 + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                Dim rrss2 As Integer
                If kk2 >= 0 Then
                    If kk2 >= 0 Then
                        For rrss2 = 0 To kk2 Step 1
                            data_row2 = data_set2.Tables(0).Rows(rrss2)
                            ListBox6.Items.Add(data_row2.Item("acom"))
                        Next
                        ListBox6.Visible = True
                        ListBox6.BringToFront()
                    End If
                Else
                    ListBox6.Visible = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5695")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors TextBox17_Leave for aend '1' rows. An unmatched entry is cleared, focus returns to
    ''' TextBox22, and matches move focus into ListBox6.
    ''' </summary>
    Private Sub TextBox22_Leave(sender As Object, e As EventArgs) Handles TextBox22.Leave
        Try
            Dim bas2 As String
            ListBox6.Items.Clear()
            bas2 = TextBox22.Text.Trim
            If bas2 = "" Then
                ListBox6.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom = @bas2 AND cchek <> 2 and aend='1' order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 = 0 Then
                ListBox6.Visible = False
                Exit Sub
            End If


            If bas2 <> "" Then
                strSQL2 = "select * from treetable where acom like '%' + @bas2 + '%' AND cchek <> 2 and aend='1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@bas2", bas2)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
            End If

            Dim rrss2 As Integer
            If kk2 < 0 Then
                TextBox22.Focus()
                TextBox22.SelectAll()
                ListBox6.Visible = False
                TextBox22.Text = ""
                Exit Sub

            ElseIf kk2 >= 0 Then
                For rrss2 = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(rrss2)
                    ListBox6.Items.Add(data_row2.Item("acom"))
                Next
                ListBox6.Visible = True
                ListBox6.BringToFront()
                ListBox6.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A5694")
        End Try
    End Sub

    ''' <summary>
    ''' Only Escape is handled. Unlike TextBox17, pressing Enter here does not move focus into the
    ''' list.
    ''' </summary>
    Private Sub TextBox22_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox22.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox22.Text = ""
            ListBox6.Visible = False
        End If

    End Sub

    Private Sub ListBox6_DoubleClick(sender As Object, e As EventArgs) Handles ListBox6.DoubleClick
        Try
            ' Assigning TextBox22.Text reruns TextBox22_TextChanged, which may show ListBox6
            ' again, so the next line hides it.
            TextBox22.Text = ListBox6.SelectedItem
            ListBox6.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4102")
        End Try
    End Sub

    ''' <summary>
    ''' As in ListBox5_Enter, the first item is preselected and a sole item is picked at once.
    ''' TextBox22_TextChanged then decides whether the list reappears.
    ''' </summary>
    Private Sub ListBox6_Enter(sender As Object, e As EventArgs) Handles ListBox6.Enter
        If ListBox6.Items.Count >= 1 Then
            ListBox6.SetSelected(0, True)
            If ListBox6.Items.Count = 1 Then
                ListBox6.SetSelected(0, True)
                ListBox6.Visible = False
                TextBox22.Text = ListBox6.SelectedItem
            End If
        End If
    End Sub

    Private Sub ListBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox6.KeyPress
        ' Enter reuses the double-click path. Escape hides the list and selects TextBox22's text
        ' for retyping.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox6_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox6.Visible = False
            TextBox22.Focus()
            TextBox22.SelectAll()
        End If
    End Sub

End Class
