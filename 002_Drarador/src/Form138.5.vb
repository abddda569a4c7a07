' Saves, updates, lists and searches card records in the SQL Server table drarador027 through the
' connection string CSUD. save and updat first check the required fields, then let check veto the
' action through the shared chk flag, then pass the form's values by position to
' insert_record_drarador027 or update_record1. Both then call lod_view and reselect the row whose
' taa03 column equals Label10. lod_view rebuilds ListView1 from the toolbar filters. The search
' box and search button fill the popup ListView2, and picking an entry there selects the matching
' row in ListView1. State is shared through class-level fields: the strSQL, data_adapter, data_set
' and kk fields, plus the i_col toggle used for row shading.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.DateTime
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports zxing
Imports zxing.QrCode
Imports ZXing.QrCode.Internal
Imports QRCoder
Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new card in this order: required-field checks, the check veto, the duplicate-number
    ''' prompts, the insert, then a reload of ListView1 that reselects the new row. The Finally
    ''' block restores the cursor on every exit, including the early Exit Sub returns.
    ''' </summary>
    Public Sub save()
        Try
            Cursor = Cursors.WaitCursor
            ' A missing value turns the matching label red and moves focus to the input the user
            ' must fill, then stops the save.
            If Label10.Text.Trim = "" Then
                Label12.BackColor = Color.Red
                TextBox7.Select()
                TextBox7.Focus()
                Exit Sub
            ElseIf ComboBox1.Text = "" Then
                Label31.BackColor = Color.Red
                ComboBox1.Select()
                ComboBox1.Focus()
                Exit Sub
            End If
            ' check receives the card key, the number from TextBox1 and 0 as its third argument,
            ' and blocks the save by setting chk to 1. Val keeps only the leading number, so
            ' "12ab" gives 12 and "ab" gives 0. An exception raised by check is swallowed, and
            ' saving continues.
            Try
                nn1 = Label10.Text
                nn = Val(TextBox1.Text.Trim)
                check(nn1, nn, 0)
                If chk = 1 Then
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            ' The duplicate test has two stages: first taa08 together with the company in taa15,
            ' and only if that finds nothing, taa08 alone. At most one warning is therefore shown.
            ' Any answer but Yes cancels the save. If these queries throw, the error is shown and
            ' the insert below still runs.
            Try
                strSQL14 = "select * from drarador027 where taa08 = '" & Val(TextBox1.Text.Trim) & "' and taa15 = @taa15"
                data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                data_adapter14.SelectCommand.Parameters.AddWithValue("@taa15", TextBox9.Text.Trim)
                data_set14 = New DataSet()
                data_adapter14.Fill(data_set14)
                ' Rows.Count - 1 makes kk14 the last row index, so -1 means no match and 0 or more
                ' means at least one.
                kk14 = data_set14.Tables(0).Rows.Count - 1
                If kk14 >= 0 Then
                    If MessageBox.Show("الرجاء التحقق من رقم الجوال والشركة لانه مستخدم سابقا هل تريد التجاهل والاضافة", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                Else
                    strSQL14 = "select * from drarador027 where taa08 = '" & Val(TextBox1.Text.Trim) & "' "
                    data_adapter14 = New SqlDataAdapter(strSQL14, CSUD)
                    data_set14 = New DataSet()
                    data_adapter14.Fill(data_set14)
                    kk14 = data_set14.Tables(0).Rows.Count - 1
                    If kk14 >= 0 Then
                        If MessageBox.Show("الرجاء التحقق من رقم الجوال لانه مستخدم سابقا هل تريد التجاهل والاضافة", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4672")
            End Try
            ' Arguments are matched by position, so their order must follow
            ' insert_record_drarador027's parameter list. The empty strings fill slots this form does
            ' not use.
            insert_record_drarador027("drarador027", TextBox7.Text.Trim, TextBox6.Text.Trim, Label10.Text.Trim, TextBox15.Text.Trim, TextBox21.Text.Trim, ComboBox1.Text, "", Val(TextBox1.Text.Trim), TextBox2.Text.Trim, TextBox3.Text.Trim,
                                   TextBox4.Text.Trim, TextBox17.Text.Trim, TextBox5.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim, ComboBox12.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim,
                                   TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox14.Text.Trim, TextBox13.Text.Trim, TextBox16.Text.Trim, TextBox19.Text.Trim, TextBox20.Text.Trim, TextBox22.Text.Trim,
                                   TextBox23.Text.Trim, TextBox18.Text.Trim, TextBox24.Text.Trim, TextBox25.Text.Trim, TextBox31.Text.Trim, TextBox29.Text.Trim,
                                   TextBox30.Text.Trim, TextBox33.Text.Trim, TextBox32.Text.Trim, TextBox28.Text.Trim, ComboBox2.Text, ComboBox3.Text, TextBox34.Text, TextBox37.Text.Trim, ComboBox5.Text, ComboBox4.Text, TextBox36.Text.Trim,
                                   TextBox38.Text.Trim, ComboBox7.Text, ComboBox6.Text, TextBox39.Text.Trim, TextBox40.Text.Trim, ComboBox9.Text, ComboBox8.Text, TextBox41.Text.Trim, TextBox42.Text.Trim, ComboBox11.Text, ComboBox10.Text,
                                   TextBox43.Text.Trim, TextBox44.Text.Trim, TextBox45.Text.Trim, TextBox47.Text.Trim, TextBox46.Text.Trim, TextBox48.Text.Trim,
                                   TextBox49.Text.Trim, TextBox50.Text.Trim, TextBox51.Text.Trim, TextBox52.Text.Trim, Label55.Text, TextBox10.Text.Trim, "", "", "", "", "", "", "", "", user_name, Label18.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            MsgBox("تم حفظ البطاقة بنجاح ", MsgBoxStyle.MsgBoxRtlReading, "تنبيه")
            ' The saved key is captured before lod_view so the rebuilt list can be searched for
            ' it. Every row whose column 1 (taa03) equals the key is selected.
            Dim ss2 As String
            ss2 = Label10.Text.Trim
            lod_view()

            For g As Integer = 0 To ListView1.Items.Count - 1

                If ListView1.Items(g).SubItems(1).Text.Trim = ss2 Then
                    ListView1.Items(g).Selected = True
                    ListView1.Focus()
                End If
            Next

            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3134")
            Exit Sub
        Finally

            Cursor = Cursors.Default
        End Try
    End Sub
    'الدالة المستخدمة لاجراء عملية التعديل
    Public Sub updat()

        ' Edits the current card with the same steps as save, with these differences. The first
        ' required check tests TextBox7 instead of Label10. check runs with sar as its third
        ' argument, and sar is also appended as the final argument of update_record1. There is no
        ' duplicate-number prompt. TextBox1 is passed as raw trimmed text rather than through Val.
        ' idi takes the slot that save fills from Label55.
        Try
            Cursor = Cursors.WaitCursor
            'check value of textbox
            If TextBox7.Text.Trim = "" Then
                Label12.BackColor = Color.Red
                TextBox7.Select()
                TextBox7.Focus()
                Exit Sub
            ElseIf ComboBox1.Text = "" Then
                Label31.BackColor = Color.Red
                ComboBox1.Select()
                ComboBox1.Focus()
                Exit Sub
            End If
            ' As in save, chk = 1 stops the update, and exceptions from check are ignored.
            Try
                nn1 = Label10.Text
                nn = TextBox1.Text.Trim
                check(nn1, nn, sar)
                If chk = 1 Then
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            update_record1("drarador027", TextBox7.Text.Trim, TextBox6.Text.Trim, Label10.Text.Trim, TextBox15.Text.Trim, TextBox21.Text.Trim, ComboBox1.Text, "", TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim,
                                   TextBox4.Text.Trim, TextBox17.Text.Trim, TextBox5.Text.Trim, TextBox8.Text.Trim, TextBox9.Text.Trim, ComboBox12.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim,
                                   TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox14.Text.Trim, TextBox13.Text.Trim, TextBox16.Text.Trim, TextBox19.Text.Trim, TextBox20.Text.Trim, TextBox22.Text.Trim,
                                   TextBox23.Text.Trim, TextBox18.Text.Trim, TextBox24.Text.Trim, TextBox25.Text.Trim, TextBox31.Text.Trim, TextBox29.Text.Trim,
                                   TextBox30.Text.Trim, TextBox33.Text.Trim, TextBox32.Text.Trim, TextBox28.Text.Trim, ComboBox2.Text, ComboBox3.Text, TextBox34.Text, TextBox37.Text.Trim, ComboBox5.Text, ComboBox4.Text, TextBox36.Text.Trim,
                                   TextBox38.Text.Trim, ComboBox7.Text, ComboBox6.Text, TextBox39.Text.Trim, TextBox40.Text.Trim, ComboBox9.Text, ComboBox8.Text, TextBox41.Text.Trim, TextBox42.Text.Trim, ComboBox11.Text, ComboBox10.Text,
                                   TextBox43.Text.Trim, TextBox44.Text.Trim, TextBox45.Text.Trim, TextBox47.Text.Trim, TextBox46.Text.Trim, TextBox48.Text.Trim,
                                   TextBox49.Text.Trim, TextBox50.Text.Trim, TextBox51.Text.Trim, TextBox52.Text.Trim, idi, TextBox10.Text.Trim, "", "", "", "", "", "", "", "", user_name, Label18.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", sar)
            MsgBox("تم تعديل البطاقة بنجاح ", 10, "تنبيه")
            Dim ss2 As String
            ss2 = Label10.Text.Trim
            ' Reloads the list and reselects the edited card by its key, as after a save.
            lod_view()
            For g As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items(g).SubItems(1).Text.Trim = ss2 Then
                    ListView1.Items(g).Selected = True
                    ListView1.Focus()
                End If
            Next
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3137")
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds ListView1 from drarador027 ordered by taa65. Column 0 holds a running number,
    ''' followed by taa03, taa08, taa32 and taa06. The reselect loops in save and updat match on
    ''' column 1, and the popup double-click matches on column 2, so reordering these columns breaks
    ''' those lookups.
    ''' </summary>
    Public Sub lod_view()
        Try

            ' ro_1 is the running number shown in column 0. Resetting it makes each reload number
            ' rows 1, 2, 3 again.
            ro_1 = 0
            ListView1.Items.Clear()
            ' Filters are tried in a fixed order: group (taa16), then company (taa15), then
            ' show-all ("عرض الكل", or no filter at all), then category (taa06). Any higher filter
            ' that is set hides the ones below it.
            If ToolStripComboBox2.Text.Trim <> "" Then
                strSQL3 = "select * from drarador027 where taa16 = @taa16 order by taa65"
            ElseIf ToolStripComboBox3.Text.Trim <> "" Then
                strSQL3 = "select * from drarador027 where taa15 = @taa15 order by taa65"
            ElseIf ToolStripComboBox1.Text = "عرض الكل" Or ToolStripComboBox1.Text.Trim = "" Then
                strSQL3 = "select * from drarador027 order by taa65"
            ElseIf ToolStripComboBox1.Text.Trim <> "" And ToolStripComboBox3.Text.Trim = "" Then
                ' This branch is reached only when ToolStripComboBox2 and ToolStripComboBox3 are
                ' empty and ToolStripComboBox1 holds something other than the show-all text. The
                ' earlier tests guarantee all of that, so one of the four queries is always
                ' chosen.
                strSQL3 = "select * from drarador027 where taa06 = @taa06 order by taa65"
            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' All three parameters are bound whichever query was picked. Any parameter its text
            ' does not name goes unused, so one setup serves every branch.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa16", ToolStripComboBox2.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa15", ToolStripComboBox3.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa06", ToolStripComboBox1.Text.Trim)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(k)
                ro_1 = ro_1 + 1
                Item = ListView1.Items.Add(ro_1)
                Item.SubItems.Add(data_row3("taa03"))
                Item.SubItems.Add(data_row3("taa08"))
                Item.SubItems.Add(data_row3("taa32"))
                Item.SubItems.Add(data_row3("taa06"))
            Next
            ' An empty filter lists every card, as "عرض الكل" does, so neither selects the first row (an
            ' empty book has none).
            If ToolStripComboBox1.Text <> "عرض الكل" And ToolStripComboBox1.Text.Trim <> "" Then

                ListView1.Items(0).Selected = True

            End If
            ' Alternate row shading is driven by the shared i_col toggle: 1 paints Lavender and 2
            ' paints White. Starting from 1, rows 0, 1 and 2 get Lavender, White, Lavender. The
            ' toggle is reset to 1 afterwards so the next fill, here or in the search popup,
            ' starts the same way. Any value other than 1 or 2 leaves rows unpainted.
            Try
                For q As Integer = 0 To ListView1.Items.Count - 1
                    If i_col = 1 Then
                        ListView1.Items(q).BackColor = Color.Lavender
                        i_col = 2
                    ElseIf i_col = 2 Then
                        ListView1.Items(q).BackColor = Color.White
                        i_col = 1
                    End If
                Next
                i_col = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3081")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Button search on taa01 or taa02 containing the box text, limited to the selected category
    ''' unless the category is empty or the show-all text. No match only refocuses the box. Exactly
    ''' one match jumps straight to that row in ListView1. Several matches fill the ListView2 popup
    ''' with taa03 and taa08 and select its first entry.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            tt = ToolStripTextBox1.Text.Trim

            tt1 = ToolStripComboBox1.Text.Trim
            ' An empty box or a lone 0 is ignored.
            If tt = "" Or tt = "0" Then Exit Sub
            If tt1 = "عرض الكل" Then
                strSQL3 = "select * from drarador027 where taa01 like '%' + @tt + '%' or taa02 like '%' + @tt + '%' order by taa65"
            ElseIf tt1 <> "" Then

                ' AND binds tighter than OR in SQL, so this reads (taa01 match AND category) OR
                ' (taa02 match AND category). Both name fields therefore stay limited to the
                ' category.
                strSQL3 = "select * from drarador027 where taa01 like '%' + @tt + '%' and taa06 = @tt1 or taa02 like '%' + @tt + '%' and taa06 = @tt1  order by taa65"

            Else

                strSQL3 = "select * from drarador027 where taa01 like '%' + @tt + '%' or taa02 like '%' + @tt + '%' order by taa65"

            End If
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@tt", tt)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@tt1", tt1)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ListView2.Items.Clear()
            If kk3 < 0 Then
                ToolStripTextBox1.Select()
                ToolStripTextBox1.Focus()
                Exit Sub
            End If
            If kk3 = 0 Then

                ' With a single hit, the row's taa01 and taa02 are joined by a space and compared
                ' with ListView1 column 1 (taa03); for example "A" and "B" give "A B". x counts
                ' rows up to that match, so it ends as the matching index.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                er = data_row3("taa01")
                eq = data_row3("taa02")
                Dim x As Integer
                Dim ss As String
                ss = er & " " & eq
                ListView2.Visible = False
                ToolStripTextBox1.Text = ""
                x = 0
                For y As Integer = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(y).SubItems(1).Text = ss Then
                        Exit For
                    End If
                    x = x + 1
                Next
                ListView1.Items(x).Selected = True
                ListView1.Focus()
                Exit Sub

            End If

            ' Several hits: each one adds a popup entry holding taa03 with taa08 as its subitem.
            ' The popup is brought to the front with its first entry selected, ready for Enter or
            ' a double-click.
            If kk3 > 0 Then
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    Item = ListView2.Items.Add(data_row3("taa03"))
                    Item.SubItems.Add(data_row3("taa08"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
                ListView2.Select()
                ListView2.Items(0).Selected = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3150")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the popup. Clearing the text also raises TextChanged, which empties ListView2
    ''' when the box is empty.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView2.Visible = False
            ToolStripTextBox1.Text = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Live search as the user types, matching taa03 or taa08 that contain the text. When a
    ''' category other than the show-all text is chosen, both conditions are limited to it, grouped
    ''' as in the button search. Matches appear in ListView2, shaded AliceBlue and Ivory through the
    ''' shared i_col toggle, and a search with no matches hides the popup.
    ''' </summary>
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Try
            tt = ToolStripTextBox1.Text.Trim

            tt1 = ToolStripComboBox1.Text.Trim
            ' An empty box or a lone 0 clears and hides the popup instead of querying.
            If tt = "" Or tt = "0" Then
                ListView2.Items.Clear()
                ListView2.Visible = False
                Exit Sub
            End If
            If tt1 = "عرض الكل" Then
                strSQL = "select * from drarador027 where taa03 like '%' + @tt + '%' or taa08 like '%' + @tt + '%' order by taa65"

            ElseIf tt1 <> "" Then

                strSQL = "select * from drarador027 where taa03 like '%' + @tt + '%' and taa06 = @tt1 or taa08 like '%' + @tt + '%' and taa06 = @tt1 order by taa65"

            End If
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tt", tt)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tt1", tt1)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ListView2.Items.Clear()
            If kk >= 0 Then

                For i As Integer = 0 To kk
                    data_row = data_set.Tables(0).Rows(i)
                    Item = ListView2.Items.Add(data_row("taa03"))
                    Item.SubItems.Add(data_row("taa08"))
                Next

                Try

                    For q As Integer = 0 To ListView2.Items.Count - 1
                        If i_col = 1 Then
                            ListView2.Items(q).BackColor = Color.AliceBlue
                            i_col = 2
                        ElseIf i_col = 2 Then
                            ListView2.Items(q).BackColor = Color.Ivory
                            i_col = 1
                        End If
                    Next
                    i_col = 1
                Catch ex As Exception
                End Try
                ListView2.Visible = True
                ListView2.BringToFront()

            Else
                ListView2.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3151")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Jumps from the popup to ListView1. The chosen entry's column 1 (taa08) is compared with
    ''' ListView1 column 2, which lod_view also fills from taa08. rr1, counted up until the match,
    ''' becomes the index to select.
    ''' </summary>
    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Try
            Dim rr1, rr As Integer
            Dim ss As String
            For Each lvItem As ListViewItem In ListView2.SelectedItems
                ss = lvItem.SubItems(1).Text.Trim
                ToolStripTextBox1.Text = ""
                rr1 = 0
                For rr = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(rr).SubItems(2).Text = ss Then
                        If rr = 0 Then
                            Exit For
                        End If
                        Exit For

                    End If
                    rr1 = rr1 + 1
                Next
                ListView2.Visible = False
                ListView1.Items(rr1).Selected = True
                ListView1.Focus()
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3152")
            Exit Sub
        End Try

    End Sub

    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ListView2.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Escape) Then
                ListView2.Visible = False
                ToolStripTextBox1.Text = ""
                Exit Sub
            ElseIf e.KeyChar = ChrW(Keys.Enter) Then
                ' Enter reuses the double-click path, so keyboard and mouse choose the same way.
                ' KeyPressEventArgs derives from EventArgs, so it can be passed through.
                ListView2_DoubleClick(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3153")
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Choosing another category reloads the main list with that filter.
        lod_view()
    End Sub

    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged
        Try
            ' Typed changes in the category box also reload the list, so ListView1 follows each
            ' edit. Errors are reported here in addition to the handling inside lod_view.
            lod_view()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3154")
            Exit Sub
        End Try

    End Sub
End Class
