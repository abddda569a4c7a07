' Runs a text search over the treetable1 table when Process4 exits and lists the hits in
' DataGridView2, with the match style chosen by three radio buttons. Search text comes from
' TextBox10 and an optional mprime filter from ComboBox5. Each mode builds a parameterised query,
' fills the form-level data_set11 through data_adapter11 and copies fields into grid cells,
' choosing language-specific columns by close_lan. Once rows are filled, the bas454 to bas472
' flags decide which grid columns show, the grid is handed to the colouring and numbering helpers,
' and the caret goes back to the end of the search box. strsql11, data_adapter11, data_set11, kk11
' and data_row11 are shared fields that every run overwrites.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports QRCoder
Imports ZXing
Partial Public Class Form176

    ''' <summary>
    ''' Process.Exited fires only when the process has EnableRaisingEvents set to True. The whole
    ''' search runs only while Panel3 is visible; otherwise the handler does nothing.
    ''' </summary>
    Private Sub Process4_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process4.Exited
        Try
            If Panel3.Visible = True Then
                ' key11 is the trimmed mprime filter, bound to @o in every mode.
                Dim key11 As String = ComboBox5.Text.Trim
                Dim fromtext9 As String = TextBox10.Text.Trim
                ' And binds tighter than Or, so this is (both empty) Or (length <= 1), and "1" is
                ' coerced to the number 1. An empty text already has length 0, so in effect any
                ' search text under two characters stops here: "a" exits and "ab" goes on.
                If fromtext9 = "" And ComboBox5.Text = "" Or fromtext9.Length <= ("1") Then

                    ' On a too-short search the previous results are cleared rather than kept, and
                    ' the caret is put at the end of the text so typing can continue.
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                    Exit Sub
                End If
                ' Cleared before every mode, so the row indexes used below start at 0 and match
                ' the data rows.
                DataGridView2.Rows.Clear()
                ' RadioButton6 is the contains match: the text may appear anywhere in trem2.
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then

                        ' In SQL, AND binds tighter than OR, so this reads as four alternatives:
                        ' mchek is 1, 4, 5 or 6, each with trem2 matching @s. Results are ordered
                        ' by mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s " & _
                                               "or mchek = 4 and trem2 like @s " & _
                                               "or mchek = 5 and trem2 like @s " & _
                                               "or mchek = 6 and trem2 like @s " & _
                                               "order by mfraction"

                    Else

                        ' Same as the unfiltered query, but each alternative also requires mprime
                        ' = @o, so the ComboBox5 value narrows every mchek case.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s and mprime = @o " & _
                                               "or mchek = 4 and trem2 like @s and mprime = @o " & _
                                               "or mchek = 5 and trem2 like @s and mprime = @o " & _
                                               "or mchek = 6 and trem2 like @s and mprime = @o " & _
                                               "order by mfraction"

                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    ' Wildcards on both sides give a contains match; for "ab" the pattern is
                    ' "%ab%". Passing the text as a parameter keeps quotes in user input from
                    ' changing the SQL.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@s", "%" & fromtext9 & "%")
                    ' @o is added even when the chosen query has no @o, which the unfiltered query
                    ' simply does not use.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@o", key11)
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    ' kk11 holds the last row index, not the count: 3 rows give kk11 = 2, and no
                    ' rows give -1.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= ("0") Then

                        ' Rows.Add with a count appends that many empty rows at once, so 3 hits
                        ' add rows 0 to 2, which the loop then fills by index.
                        DataGridView2.Rows.Add(kk11 + 1)

                        ' Cells are filled by position from 1 up to 20; cell 0 is not written
                        ' here.
                        For i11 As Integer = ("0") To kk11
                            With DataGridView2
                                .Rows(i11).Cells(1).Value = data_set11.Tables(0).Rows(i11).Item("mnumber")
                                ' close_lan picks the column set: "1" or "3" reads mname and
                                ' unite1 to unite3, "2" reads trem1, trem25, trem28 and trem29.
                                ' Any other value leaves those four cells empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(2).Value = data_set11.Tables(0).Rows(i11).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(2).Value = data_set11.Tables(0).Rows(i11).Item("trem1")
                                End If

                                ' The colour, from_in, trem33, trem10, trem11, trem34, pro1 to
                                ' pro6 and trem35 to trem37 fields are copied the same for every
                                ' language.
                                .Rows(i11).Cells(3).Value = data_set11.Tables(0).Rows(i11).Item("color")
                                .Rows(i11).Cells(4).Value = data_set11.Tables(0).Rows(i11).Item("from_in")
                                .Rows(i11).Cells(5).Value = data_set11.Tables(0).Rows(i11).Item("trem33")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(6).Value = data_set11.Tables(0).Rows(i11).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(6).Value = data_set11.Tables(0).Rows(i11).Item("trem25")
                                End If
                                .Rows(i11).Cells(7).Value = data_set11.Tables(0).Rows(i11).Item("trem10")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(8).Value = data_set11.Tables(0).Rows(i11).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(8).Value = data_set11.Tables(0).Rows(i11).Item("trem28")
                                End If
                                .Rows(i11).Cells(9).Value = data_set11.Tables(0).Rows(i11).Item("trem11")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(10).Value = data_set11.Tables(0).Rows(i11).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(10).Value = data_set11.Tables(0).Rows(i11).Item("trem29")
                                End If
                                .Rows(i11).Cells(11).Value = data_set11.Tables(0).Rows(i11).Item("trem34")

                                .Rows(i11).Cells(12).Value = data_set11.Tables(0).Rows(i11).Item("pro1")
                                .Rows(i11).Cells(13).Value = data_set11.Tables(0).Rows(i11).Item("pro2")
                                .Rows(i11).Cells(14).Value = data_set11.Tables(0).Rows(i11).Item("pro3")
                                .Rows(i11).Cells(15).Value = data_set11.Tables(0).Rows(i11).Item("pro4")
                                .Rows(i11).Cells(16).Value = data_set11.Tables(0).Rows(i11).Item("pro5")
                                .Rows(i11).Cells(17).Value = data_set11.Tables(0).Rows(i11).Item("pro6")

                                .Rows(i11).Cells(18).Value = data_set11.Tables(0).Rows(i11).Item("trem35")
                                .Rows(i11).Cells(19).Value = data_set11.Tables(0).Rows(i11).Item("trem36")
                                .Rows(i11).Cells(20).Value = data_set11.Tables(0).Rows(i11).Item("trem37")

                            End With
                        Next
                        ' Reset empties the DataSet once its rows have been copied into the grid;
                        ' the next search creates a new one anyway.
                        data_set11.Reset()
                        ' kk11 + 1 turns the last index back into the hit count, for example 2
                        ' becomes 3.
                        Label31.Text = kk11 + 1
                    Else
                        ' With no hits, the grid stays empty and the count reads 0.
                        Label31.Text = 0
                    End If

                ElseIf RadioButton7.Checked = True Then
                    ' RadioButton7 is the prefix match; it builds the same queries as the contains
                    ' mode.
                    If ComboBox5.Text.Trim = "" Then

                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s " & _
                                               "or mchek = 4 and trem2 like @s " & _
                                               "or mchek = 5 and trem2 like @s " & _
                                               "or mchek = 6 and trem2 like @s " & _
                                               "order by mfraction"
                    Else

                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s and mprime = @o " & _
                                               "or mchek = 4 and trem2 like @s and mprime = @o " & _
                                               "or mchek = 5 and trem2 like @s and mprime = @o " & _
                                               "or mchek = 6 and trem2 like @s and mprime = @o " & _
                                               "order by mfraction"

                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    ' Only a trailing wildcard, so trem2 must start with the text: "ab" becomes
                    ' "ab%".
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@s", fromtext9 & "%")
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@o", key11)
                    data_set11 = New DataSet()
                    data_adapter11.Fill(data_set11)
                    ' As in the contains mode, kk11 is the count minus one.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= ("0") Then

                        DataGridView2.Rows.Add(kk11 + 1)

                        For i11 As Integer = ("0") To kk11
                            With DataGridView2
                                .Rows(i11).Cells(1).Value = data_set11.Tables(0).Rows(i11).Item("mnumber")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(2).Value = data_set11.Tables(0).Rows(i11).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(2).Value = data_set11.Tables(0).Rows(i11).Item("trem1")
                                End If

                                .Rows(i11).Cells(3).Value = data_set11.Tables(0).Rows(i11).Item("color")
                                .Rows(i11).Cells(4).Value = data_set11.Tables(0).Rows(i11).Item("from_in")
                                .Rows(i11).Cells(5).Value = data_set11.Tables(0).Rows(i11).Item("trem33")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(6).Value = data_set11.Tables(0).Rows(i11).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(6).Value = data_set11.Tables(0).Rows(i11).Item("trem25")
                                End If
                                .Rows(i11).Cells(7).Value = data_set11.Tables(0).Rows(i11).Item("trem10")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(8).Value = data_set11.Tables(0).Rows(i11).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(8).Value = data_set11.Tables(0).Rows(i11).Item("trem28")
                                End If
                                .Rows(i11).Cells(9).Value = data_set11.Tables(0).Rows(i11).Item("trem11")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i11).Cells(10).Value = data_set11.Tables(0).Rows(i11).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i11).Cells(10).Value = data_set11.Tables(0).Rows(i11).Item("trem29")
                                End If
                                .Rows(i11).Cells(11).Value = data_set11.Tables(0).Rows(i11).Item("trem34")

                                .Rows(i11).Cells(12).Value = data_set11.Tables(0).Rows(i11).Item("pro1")
                                .Rows(i11).Cells(13).Value = data_set11.Tables(0).Rows(i11).Item("pro2")
                                .Rows(i11).Cells(14).Value = data_set11.Tables(0).Rows(i11).Item("pro3")
                                .Rows(i11).Cells(15).Value = data_set11.Tables(0).Rows(i11).Item("pro4")
                                .Rows(i11).Cells(16).Value = data_set11.Tables(0).Rows(i11).Item("pro5")
                                .Rows(i11).Cells(17).Value = data_set11.Tables(0).Rows(i11).Item("pro6")

                                .Rows(i11).Cells(18).Value = data_set11.Tables(0).Rows(i11).Item("trem35")
                                .Rows(i11).Cells(19).Value = data_set11.Tables(0).Rows(i11).Item("trem36")
                                .Rows(i11).Cells(20).Value = data_set11.Tables(0).Rows(i11).Item("trem37")

                            End With
                        Next
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                    ' Repeats the count after the If; with no hits kk11 is -1, so this also gives
                    ' 0.
                    Label31.Text = kk11 + 1
                ElseIf RadioButton8.Checked = True Then
                    ' RadioButton8 searches word by word: go_research is called with the text
                    ' first, and each entry then in ListBox7 is searched in turn.
                    go_research(fromtext9)

                    ' l11 is the grid row index running across all words. It starts at -1 so the
                    ' first added row is index 0.
                    Dim l11 As Integer = -1
                    ' With an empty ListBox7 the loop does not run and the count below shows 0.
                    For j11 As Integer = 0 To ListBox7.Items.Count - 1 Step 1
                        ' Each list item is converted to String implicitly.
                        Dim word3 As String = ListBox7.Items(j11)

                        If ComboBox5.Text.Trim = "" Then

                            ' The same mchek 1, 4, 5 or 6 query as the other modes, run once per
                            ' word.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s or mchek = 4 and trem2 like @s or mchek = 5 and trem2 like @s or mchek = 6 and trem2 like @s order by mfraction"

                        Else

                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s and mprime = @o or mchek = 4 and trem2 like @s and mprime = @o or mchek = 5 and trem2 like @s and mprime = @o or mchek = 6 and trem2 like @s and mprime = @o order by mfraction"

                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' Each word gets a contains match. A record matching several words is
                        ' added once for each word it matches.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@s", "%" & word3 & "%")
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@o", key11)
                        data_set11 = New DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= ("0") Then

                            ' Rows are added one at a time here because the total across all words
                            ' is not known until the outer loop ends.
                            For i11 As Integer = ("0") To kk11
                                With DataGridView2

                                End With
                                ' data_row11 keeps the current data row so the cell lines below
                                ' stay short.
                                data_row11 = data_set11.Tables(0).Rows(i11)
                                l11 = l11 + 1
                                ' The row just added sits at index l11, since the grid was cleared
                                ' before the search and rows are only appended.
                                DataGridView2.Rows.Add()
                                ' Cells are addressed by column name rather than by position.
                                ' These names are the same columns whose visibility the bas flags
                                ' set below.
                                DataGridView2.Rows(l11).Cells("Column54").Value = data_row11.Item("mnumber")
                                ' Same language choice by close_lan as in the other modes; other
                                ' values leave the cell empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(l11).Cells("Column30").Value = data_row11.Item("mname")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(l11).Cells("Column30").Value = data_row11.Item("trem1")
                                End If

                                DataGridView2.Rows(l11).Cells("Column50").Value = data_row11.Item("color")
                                DataGridView2.Rows(l11).Cells("Column51").Value = data_row11.Item("from_in")

                                DataGridView2.Rows(l11).Cells("Column52").Value = data_row11.Item("trem33")

                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(l11).Cells("Column31").Value = data_row11.Item("unite1")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(l11).Cells("Column31").Value = data_row11.Item("trem25")
                                End If

                                DataGridView2.Rows(l11).Cells("Column33").Value = data_row11.Item("trem10")

                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(l11).Cells("Column34").Value = data_row11.Item("unite2")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(l11).Cells("Column34").Value = data_row11.Item("trem28")
                                End If
                                DataGridView2.Rows(l11).Cells("Column35").Value = data_row11.Item("trem11")

                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(l11).Cells("Column36").Value = data_row11.Item("unite3")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(l11).Cells("Column36").Value = data_row11.Item("trem29")
                                End If
                                DataGridView2.Rows(l11).Cells("Column37").Value = data_row11.Item("trem34")

                                DataGridView2.Rows(l11).Cells("Column38").Value = data_row11.Item("pro1")
                                DataGridView2.Rows(l11).Cells("Column39").Value = data_row11.Item("pro2")
                                DataGridView2.Rows(l11).Cells("Column40").Value = data_row11.Item("pro3")
                                DataGridView2.Rows(l11).Cells("Column41").Value = data_row11.Item("pro4")
                                DataGridView2.Rows(l11).Cells("Column42").Value = data_row11.Item("pro5")
                                DataGridView2.Rows(l11).Cells("Column45").Value = data_row11.Item("pro6")
                                DataGridView2.Rows(l11).Cells("Column46").Value = data_row11.Item("trem35")
                                DataGridView2.Rows(l11).Cells("Column47").Value = data_row11.Item("trem36")
                                DataGridView2.Rows(l11).Cells("Column48").Value = data_row11.Item("trem37")

                            Next
                            ' Reset after each word's rows are copied. It sits inside the If, so a
                            ' word with no hits skips it, and the next word makes a new DataSet
                            ' anyway.
                            data_set11.Reset()
                        End If
                    Next
                    ' l11 + 1 is the total number of rows added across all words; for example, 2
                    ' hits for one word and 3 for another end with l11 = 4 and show 5.
                    Label31.Text = l11 + 1

                End If
                ' Runs after every mode, so visibility does not depend on which search filled the
                ' grid. Each bas flag equal to "1" shows its column, and any other value hides it.
                ' bas454 to bas472 map in order to Column30, Column50 to Column52, Column31,
                ' Column33 to Column42, and Column45 to Column48. Column54, which holds mnumber,
                ' is never hidden here.
                If bas454 = "1" Then
                    Column30.Visible = True
                Else
                    Column30.Visible = False
                End If
                If bas455 = "1" Then
                    Column50.Visible = True
                Else
                    Column50.Visible = False
                End If
                If bas456 = "1" Then
                    Column51.Visible = True
                Else
                    Column51.Visible = False
                End If
                If bas457 = "1" Then
                    Column52.Visible = True
                Else
                    Column52.Visible = False
                End If
                If bas458 = "1" Then
                    Column31.Visible = True
                Else
                    Column31.Visible = False
                End If
                If bas459 = "1" Then
                    Column33.Visible = True
                Else
                    Column33.Visible = False
                End If
                If bas460 = "1" Then
                    Column34.Visible = True
                Else
                    Column34.Visible = False
                End If
                If bas461 = "1" Then
                    Column35.Visible = True
                Else
                    Column35.Visible = False
                End If
                If bas462 = "1" Then
                    Column36.Visible = True
                Else
                    Column36.Visible = False
                End If
                If bas463 = "1" Then
                    Column37.Visible = True
                Else
                    Column37.Visible = False
                End If
                If bas464 = "1" Then
                    Column38.Visible = True
                Else
                    Column38.Visible = False
                End If
                If bas465 = "1" Then
                    Column39.Visible = True
                Else
                    Column39.Visible = False
                End If
                If bas466 = "1" Then
                    Column40.Visible = True
                Else
                    Column40.Visible = False
                End If
                If bas467 = "1" Then
                    Column41.Visible = True
                Else
                    Column41.Visible = False
                End If
                If bas468 = "1" Then
                    Column42.Visible = True
                Else
                    Column42.Visible = False
                End If
                If bas469 = "1" Then
                    Column45.Visible = True
                Else
                    Column45.Visible = False
                End If
                If bas470 = "1" Then
                    Column46.Visible = True
                Else
                    Column46.Visible = False
                End If
                If bas471 = "1" Then
                    Column47.Visible = True
                Else
                    Column47.Visible = False
                End If
                If bas472 = "1" Then
                    Column48.Visible = True
                Else
                    Column48.Visible = False
                End If
                ' Both helpers are called only after all rows and column visibility are set, so
                ' they see the final grid.
                Coloring_rows_DataGridView1(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)
                ' Focus returns to the search box with the caret at its end, matching the
                ' early-exit path.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                ' "0" is coerced to the Integer 0, so nothing is selected.
                TextBox10.SelectionLength = "0"
            End If
        Catch ex As Exception
            ' Any failure while querying or filling the grid ends the search with a message box
            ' showing the exception text. Rows already added by then remain in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub


End Class
