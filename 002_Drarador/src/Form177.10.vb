' Searches the treetable1 records for the text typed into TextBox10 and shows the matches in
' DataGridView2. RadioButton6, RadioButton7 and RadioButton8 choose one of three match modes:
' contains, starts-with, or a word-by-word search over Arabic spelling variants that go_research
' builds. Process4_Exited runs the query, fills the grid, applies the per-column visibility flags
' and returns focus to the search box, and RadioButton6_CheckedChanged saves the chosen mode and
' reruns the search. In the grid, Enter marks the current row's first cell and calls
' Button1_Click, Escape calls Button2_Click, and any other key sends focus back to TextBox10.
' KeyDown and KeyPress share enterRow177 so that Enter acts on the row that was current before the
' grid moved.
Imports System.Data.SqlClient

Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataGridView2 from the database for the current search text and mode.
    ''' RadioButton6_CheckedChanged also calls it directly, and sender and e are not used. The
    ''' shared fields strsql11, data_adapter11, data_set11 and kk11 are overwritten on every run.
    ''' </summary>
    Private Sub Process4_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process4.Exited
        Try
            If Panel3.Visible = True Then
                ' ComboBox5 is an optional filter on mprime. When its trimmed text is empty, the
                ' queries below drop the mprime condition.
                Dim comppr As String = ComboBox5.Text.Trim
                Dim comtree As String = TextBox10.Text.Trim

                ' Length <= "1" compares against the number 1 after conversion. Any search text
                ' shorter than two characters after trimming, such as "a" or "", clears the grid
                ' and leaves without querying. In that case the column visibility, colouring and
                ' numbering steps further down are skipped too.
                If (comtree = "" And ComboBox5.Text = "") Or comtree.Length <= "1" Then
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                    Exit Sub
                End If
                If ttranim1 = "rr" And comtree = "0" Then
                    Exit Sub
                ElseIf ttranim1 = "rr" And comtree = "1" Then
                    Exit Sub
                End If

                ' Clearing first matters for the first two modes, which add all result rows at
                ' once and then address them by index 0 to kk11.
                DataGridView2.Rows.Clear()
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' This is the contains match. AND binds tighter than OR, so each OR branch
                        ' repeats the trem2 test to keep it applied to all four mchek values 1, 4,
                        ' 5 and 6. Results are sorted by mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @tree + '%' or mchek = 4 and trem2 like '%' + @tree + '%' or mchek = 5 and trem2 like '%' + @tree + '%' or mchek = 6 and trem2 like '%' + @tree + '%' order by mfraction"
                    Else
                        ' This is the same query with mprime = @prime added to every OR branch, so
                        ' the ComboBox5 filter applies to each mchek value.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @tree + '%' and mprime = @prime order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@tree", comtree)
                    ' Both parameters are added in either case. When the query has no mprime
                    ' condition, @prime is simply not referenced.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", comppr)
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the last row index, so it is -1 when nothing matched. For example, 3
                    ' records give kk11 = 2, three grid rows are added in one call, and Label31
                    ' shows 3.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i = 0 To kk11
                            With DataGridView2
                                ' Cell 0 is not filled here. DataGridView2_KeyPress sets it to
                                ' True on the row chosen with Enter.
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i).Item("mnumber")

                                ' close_lan picks which database columns fill the name and unit
                                ' cells. "1" or "3" use mname and unite1 to unite3, and "2" uses
                                ' trem1, trem25, trem28 and trem29. Any other value leaves those
                                ' cells empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("trem1")
                                End If

                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i).Item("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i).Item("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i).Item("trem34")
                            End With
                        Next
                        ' Reset empties the DataSet once its rows have been copied into the grid.
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton7.Checked = True Then
                    '''''''''العالي يبدي بكلمة
                    If ComboBox5.Text.Trim = "" Then
                        ' This is the starts-with match. The pattern has no leading %, so "ab"
                        ' finds "abc" but not "cab".
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @tree + '%' or mchek = 4 and trem2 like @tree + '%' or mchek = 5 and trem2 like @tree + '%' or mchek = 6 and trem2 like @tree + '%' order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @tree + '%' and mprime = @prime or mchek = 4 and trem2 like @tree + '%' and mprime = @prime or mchek = 5 and trem2 like @tree + '%' and mprime = @prime or mchek = 6 and trem2 like @tree + '%' and mprime = @prime order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@tree", comtree)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", comppr)
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i = 0 To kk11
                            With DataGridView2
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i).Item("mnumber")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("trem1")
                                End If

                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i).Item("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i).Item("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i).Item("trem34")
                            End With
                        Next
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton8.Checked = True Then
                    Dim tget As String
                    Dim bon_ass As String
                    ' Fills ListBox7 with every word of the search text plus its spelling
                    ' variants. Each entry is then searched as a contains match, and its results
                    ' are appended to the grid.
                    Call go_research(comtree)
                    ' bon_ass holds the index of the last grid row added. It starts at -1 so that
                    ' the first row added is row 0. It keeps counting across all variants, so
                    ' Label31 ends with the total row count, or 0 when ListBox7 is empty.
                    bon_ass = -1
                    For i = 0 To ListBox7.Items.Count - 1
                        tget = ListBox7.Items(i)
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @tree + '%' or mchek = 4 and trem2 like '%' + @tree + '%' or mchek = 5 and trem2 like '%' + @tree + '%' or mchek = 6 and trem2 like '%' + @tree + '%' order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @tree + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @tree + '%' and mprime = @prime order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' The variant from ListBox7, not the whole search text, is bound to @tree.
                        ' A record that matches several variants is therefore added once for each
                        ' of them.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@tree", tget)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", comppr)
                        data_set11 = New DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count() - 1

                        If kk11 >= 0 Then
                            For j = 0 To kk11
                                With DataGridView2
                                    data_row11 = data_set11.Tables(0).Rows(j)
                                    bon_ass = bon_ass + 1
                                    ' Rows are added one at a time here because the total is only
                                    ' known after every variant has been queried.
                                    DataGridView2.Rows.Add()
                                    ' Unlike the other two modes, this one addresses cells by
                                    ' column name rather than by position.
                                    DataGridView2.Rows(bon_ass).Cells("Column54").Value = data_row11.Item("mnumber")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column30").Value = data_row11.Item("mname")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column30").Value = data_row11.Item("trem1")
                                    End If
                                    DataGridView2.Rows(bon_ass).Cells("Column50").Value = data_row11.Item("color")
                                    DataGridView2.Rows(bon_ass).Cells("Column51").Value = data_row11.Item("from_in")
                                    DataGridView2.Rows(bon_ass).Cells("Column52").Value = data_row11.Item("trem33")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column31").Value = data_row11.Item("unite1")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column31").Value = data_row11.Item("trem25")
                                    End If
                                    DataGridView2.Rows(bon_ass).Cells("Column33").Value = data_row11.Item("trem10")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column34").Value = data_row11.Item("unite2")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column34").Value = data_row11.Item("trem28")
                                    End If
                                    DataGridView2.Rows(bon_ass).Cells("Column35").Value = data_row11.Item("trem11")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column36").Value = data_row11.Item("unite3")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(bon_ass).Cells("Column36").Value = data_row11.Item("trem29")
                                    End If
                                    DataGridView2.Rows(bon_ass).Cells("Column37").Value = data_row11.Item("trem34")
                                End With
                            Next
                            data_set11.Reset()
                        End If
                    Next
                    Label31.Text = bon_ass + 1
                End If
            End If

            ' These steps run even when Panel3 is hidden. Each flag from bas552 to bas561 that
            ' equals 1 shows its grid column, and any other value hides it.
            If bas552 = 1 Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If

            If bas553 = 1 Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If

            If bas554 = 1 Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If

            If bas555 = 1 Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If

            If bas556 = 1 Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If

            If bas557 = 1 Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If


            If bas558 = 1 Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If

            If bas559 = 1 Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If


            If bas560 = 1 Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If

            If bas561 = 1 Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            ' Colouring and row numbering are applied only after the rows and column visibility
            ' are final.
            coloring_rows_DataGridView1(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)

            ' Focus returns to the search box with the caret at the end, so the user can keep
            ' typing without overwriting the text.
            TextBox10.Select()
            TextBox10.Focus()
            TextBox10.SelectionStart = TextBox10.Text.Length
            TextBox10.SelectionLength = 0
        Catch ex As Exception
            ' Any failure in the query or the grid fill is shown as a message, and the grid keeps
            ' whatever rows were added before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub

    ''' <summary>
    ''' Holds the row index captured by KeyDown when Enter is pressed, and KeyPress reads it. A
    ''' value of -1 means there was no current row. It is not reset after use, so it keeps the row
    ''' from the last Enter.
    ''' </summary>
    Private enterRow177 As Integer = -1
    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' KeyDown fires before the grid handles Enter and moves the selection, so the index
            ' recorded here is the row the user was on.
            enterRow177 = If(DataGridView2.CurrentRow Is Nothing, -1, DataGridView2.CurrentRow.Index)
        End If
    End Sub
    Private Sub DataGridView2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress

        Try

            If e.KeyChar = Chr(13) Then
                Dim tt As Integer
                Try
                    ' When Enter reaches KeyPress, the grid may already have moved the current
                    ' row down, so the row that was current on KeyDown is used. If there is
                    ' no current row, row 0 is used.
                    tt = If(enterRow177 >= 0, enterRow177, DataGridView2.CurrentRow.Index)
                Catch ex As Exception
                    tt = 0
                End Try
                ' Marks the first cell of the chosen row and then hands over to Button1_Click. If
                ' the grid has no rows, this throws and the outer Catch ignores it.
                DataGridView2.Rows(tt).Cells(0).Value = True
                Call Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                ' Escape is passed on to Button2_Click.
                Call Button2_Click(sender, e)
            Else
                ' Any other key returns focus to TextBox10 with the caret at the end, so typing
                ' continues in the search box.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Splits t1 on spaces into ListBox5. It then expands the Arabic alef forms at the start of
    ''' each word into ListBox6, and expands the final ha or ta marbuta and the final ya or alef
    ''' maqsura pairs into ListBox7, which Process4_Exited reads. All three lists are cleared first,
    ''' so only the latest call's results remain.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim txx, txx1, txx2 As String
            Dim gg As Integer = 1
            Dim dd As Integer = 0
            Dim tza As String

            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The trailing space ends the last word, so the loop below only has to cut at spaces.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                txx = t1.Substring(i, 1)
                If txx = " " Then
                    ' gg stays 1 until the first word is taken, and that word is cut from position
                    ' 0. Later words are cut from dd, the index just after the previous cut.
                    If gg = 1 Then
                        tza = t1.Substring(0, i + 1)
                        ' Empty pieces from repeated spaces are skipped without moving dd, so the
                        ' next piece starts at the same place and is trimmed. For example, "ab
                        ' cd" becomes "ab  cd ". At index 2, "ab" is added and dd becomes 3. At
                        ' index 3, the piece " " is skipped. At index 6, the piece " cd " gives
                        ' "cd".
                        If tza.Trim = "" Then
                            GoTo popp
                        End If

                        ListBox5.Items.Add(tza.Trim)
                        gg = gg + 1
                        dd = i + 1
                    Else
                        tza = t1.Substring(dd, i + 1 - dd)

                        If tza.Trim = "" Then
                            GoTo popp
                        End If
                        ListBox5.Items.Add(tza.Trim)
                        gg = gg + 1
                        dd = i + 1
                    End If
                End If
popp:
            Next

            For i = 0 To ListBox5.Items.Count - 1
                txx = ListBox5.Items(i)
                txx1 = txx.Substring(0, 1)
                ' A word starting with any of the four alef forms yields four entries, one per
                ' form, with the rest of the word unchanged. Other words pass through as they are.
                If txx1 = "ا" Or txx1 = "أ" Or txx1 = "إ" Or txx1 = "آ" Then
                    txx2 = txx.Substring(1, txx.Length - 1)
                    ListBox6.Items.Add("ا" & txx2)
                    ListBox6.Items.Add("أ" & txx2)
                    ListBox6.Items.Add("إ" & txx2)
                    ListBox6.Items.Add("آ" & txx2)
                Else
                    ListBox6.Items.Add(txx.Trim)
                End If
            Next

            For i = 0 To ListBox6.Items.Count - 1
                txx = ListBox6.Items(i)
                txx1 = txx.Substring(txx.Length - 1, 1)
                ' A word ending in ha or ta marbuta yields both endings, and a word ending in ya
                ' or alef maqsura yields both of those. A word with an alef at the start and a ha
                ' at the end therefore becomes 4 × 2 = 8 entries in ListBox7.
                If txx1 = "ه" Or txx1 = "ة" Then
                    txx2 = txx.Substring(0, txx.Length - 1)
                    ListBox7.Items.Add(txx2 & "ة")
                    ListBox7.Items.Add(txx2 & "ه")
                ElseIf txx1 = "ي" Or txx1 = "ى" Then
                    txx2 = txx.Substring(0, txx.Length - 1)
                    ListBox7.Items.Add(txx2 & "ي")
                    ListBox7.Items.Add(txx2 & "ى")
                Else
                    ListBox7.Items.Add(txx.Trim)
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the selected search mode and reruns the search, and does neither while Form_Load177 is
    ''' 1. Only RadioButton6's event is handled here. The branches for RadioButton7 and RadioButton8
    ''' are reached when this runs while one of them is checked, for example when RadioButton6 loses
    ''' its check.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If Form_Load177 <> 1 Then
            If RadioButton6.Checked = True Then
                ' SaveSetting stores mode 1, 2 or 3 in the user's Visual Basic registry settings,
                ' under application Drarador, section ranom, key flat55. serch1 keeps the same
                ' value as text.
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
            ElseIf RadioButton7.Checked = True Then
                SaveSetting("Drarador", "ranom", "flat55", 2)
                serch1 = "2"
            ElseIf RadioButton8.Checked = True Then
                SaveSetting("Drarador", "ranom", "flat55", 3)
                serch1 = "3"
            End If

            ' Reruns the search so the grid matches the new mode straight away.
            Call Process4_Exited(sender, e)
        End If
    End Sub
End Class
