' Runs a search against treetable1 when Process4 exits while Panel3 is shown, and fills
' DataGridView2 with the matching rows. The search text comes from TextBox10, and ComboBox5 can
' narrow it by mprime. RadioButton6, RadioButton7 and RadioButton8 choose between a contains
' search, a starts-with search and a per-item search over ListBox7 after go_research is called.
' Each branch shares data_adapter11, data_set11, kk11 and strsql11, and uses close_lan to pick
' which language columns go into the grid. After filling, it sets column visibility from the
' bas291 to bas309 flags, calls the colouring and numbering helpers, and returns the caret to
' TextBox10.
Imports System.Data.SqlClient
Imports com.google.zxing
Imports JbsaPrintDataGridView
Imports System.IO.Ports
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every exit of Process4, but does nothing unless Panel3 is visible, so the grid
    ''' changes only while that panel is on screen.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try
            If Panel3.Visible = True Then
                ' The trimmed ComboBox5 text becomes the @o parameter. It only affects the queries
                ' that compare mprime.
                Dim tmp111 As String = ComboBox5.Text.Trim
                Dim strng As String = TextBox10.Text.Trim
                ' And binds tighter than Or, so this is true when both boxes are empty or when the
                ' search text has at most one character. For example, "a" or "" clears the grid,
                ' shows 0 and keeps focus in TextBox10 without querying the database.
                If strng = "" And ComboBox5.Text = "" Or strng.Length <= "1" Then
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    ' The string "0" is converted to the integer 0, so the caret sits at the end
                    ' with nothing selected.
                    TextBox10.SelectionLength = "0"
                    Label31.Text = 0
                    Exit Sub
                End If
                If ttranim1 = "rr" And strng = "0" Then
                    Exit Sub
                End If
                If ttranim1 = "rr" And strng = "1" Then
                    Exit Sub
                End If
                ' The grid is emptied before any branch adds rows. The loops below write to rows
                ' by index starting at 0, which only lines up with the new rows because earlier
                ' results are gone. If no radio button is checked, the grid stays empty and
                ' Label31 keeps its previous value.
                DataGridView2.Rows.Clear()
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' In SQL, AND binds tighter than OR, so each "mchek = n and trem2 like
                        ' ..." pair is one alternative. The query returns rows whose mchek is 1,
                        ' 4, 5 or 6 and whose trem2 contains the text anywhere, sorted by
                        ' mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @s + '%' or mchek = 4 and trem2 like '%' + @s + '%' or mchek = 5 and trem2 like '%' + @s + '%' or mchek = 6 and trem2 like '%' + @s + '%' order by mfraction"
                    Else
                        ' This is the same as the query above, with mprime = @o added to every
                        ' alternative. The ComboBox5 value must therefore match in each mchek
                        ' case, not just one.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @s + '%' and mprime = @o or mchek = 4 and trem2 like '%' + @s + '%' and mprime = @o or mchek = 5 and trem2 like '%' + @s + '%' and mprime = @o or mchek = 6 and trem2 like '%' + @s + '%' and mprime = @o order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, csud)
                    ' The text is sent as a parameter, so it is not parsed as SQL. Any % or _ it
                    ' contains still act as LIKE wildcards inside the pattern.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@s", strng)
                    ' @o is added even when the chosen query has no mprime condition.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@o", tmp111)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 holds the last row index, so it is -1 when nothing matched. That value
                    ' sends control to the Else branch, which shows 0.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' All result rows are added in one call, one grid row per data row. Rows 0
                        ' to kk11 then map one-to-one onto Tables(0) rows 0 to kk11.
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i = 0 To kk11
                            With DataGridView2
                                ' Cells are addressed by position from 1 to 20. Cell 0 is not
                                ' written here.
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                ' When close_lan is 1 or 3, the grid shows the mname/unite
                                ' columns. When it is 2, it shows the trem1/trem25/trem28/trem29
                                ' columns instead. Any other value leaves these cells empty.
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                End If
                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                                ' The pricing column decides how cells 12 to 17 are filled. With
                                ' "0", pro1 to pro6 are copied as they are. With "1", they are
                                ' computed as markups on trem35. With any other value, the six
                                ' cells stay empty.
                                If data_set11.Tables(0).Rows(i)("pricing") = "0" Then
                                    .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i)("pro1")
                                    .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i)("pro2")
                                    .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i)("pro3")
                                    .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i)("pro4")
                                    .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i)("pro5")
                                    .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i)("pro6")
                                ElseIf data_set11.Tables(0).Rows(i)("pricing") = "1" Then
                                    .Rows(i).Cells(12).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro1") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(13).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro2") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(14).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro3") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(15).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro4") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(16).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro5") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(17).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro6") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                End If
                                ' The raw trem35 value is always shown in cell 18, whichever
                                ' pricing mode filled cells 12 to 17.
                                .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i)("trem35")
                                .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i)("trem36")
                                .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i)("trem37")
                            End With
                        Next
                        ' Clears the DataSet once its rows have been copied into the grid. The
                        ' grid keeps only the copied cell values.
                        data_set11.Reset()
                        ' Label31 shows the number of matches, which is kk11 + 1.
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton7.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' This is the starts-with variant: the pattern is the text followed by %.
                        ' For example, "ab" matches trem2 "abc" but not "xab". The mchek values,
                        ' ordering and parameters match the contains search.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s + '%' or mchek = 4 and trem2 like @s + '%' or mchek = 5 and trem2 like @s + '%' or mchek = 6 and trem2 like @s + '%' order by mfraction"
                    Else
                        ' The same starts-with search, additionally requiring mprime to equal the
                        ' ComboBox5 value in every mchek alternative.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @s + '%' and mprime = @o or mchek = 4 and trem2 like @s + '%' and mprime = @o or mchek = 5 and trem2 like @s + '%' and mprime = @o or mchek = 6 and trem2 like @s + '%' and mprime = @o order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, csud)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@s", strng)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@o", tmp111)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ' As in the contains branch, kk11 = -1 means no match and leads to a count of
                    ' 0.
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i = 0 To kk11
                            With DataGridView2
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                End If
                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                If close_lan = 1 Or close_lan = 3 Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                ElseIf close_lan = 2 Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                                ' Uses the same pricing rule as above: "0" copies pro1 to pro6 and
                                ' "1" adds them as percentages of trem35.
                                If data_set11.Tables(0).Rows(i)("pricing") = "0" Then
                                    .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i)("pro1")
                                    .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i)("pro2")
                                    .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i)("pro3")
                                    .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i)("pro4")
                                    .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i)("pro5")
                                    .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i)("pro6")
                                ElseIf data_set11.Tables(0).Rows(i)("pricing") = "1" Then
                                    ' This uses the same markup formula as the contains branch.
                                    ' For example, trem35 = 50 and pro1 = 10 gives 50 * 10 / 100 +
                                    ' 50 = 55.
                                    .Rows(i).Cells(12).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro1") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(13).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro2") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(14).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro3") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(15).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro4") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(16).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro5") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    .Rows(i).Cells(17).Value = (Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro6") / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                End If
                                .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i)("trem35")
                                .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i)("trem36")
                                .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i)("trem37")
                            End With
                        Next
                        ' The DataSet is cleared after copying, and Label31 then shows the number
                        ' of rows found.
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton8.Checked = True Then
                    ' go_research is called with the search text. The loop below then runs one
                    ' contains query for each entry in ListBox7, rather than for the whole typed
                    ' text.
                    go_research(strng)
                    ' i_0 is the index of the last grid row written across all ListBox7 items.
                    ' Starting at -1 makes the first row 0. It keeps counting across items, so
                    ' rows for a later item follow those of earlier items.
                    Dim i_0 As Integer = -1
                    For i = 0 To ListBox7.Items.Count - 1
                        ' Each ListBox7 entry becomes the @s parameter of its own query. A data
                        ' row that matches several entries is added once for each of them.
                        Dim strng22 As String = ListBox7.Items(i)
                        ' The ComboBox5 filter is re-checked for every item, using the same
                        ' contains queries as RadioButton6.
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @s + '%' or mchek = 4 and trem2 like '%' + @s + '%' or mchek = 5 and trem2 like '%' + @s + '%' or mchek = 6 and trem2 like '%' + @s + '%' order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @s + '%' and mprime = @o or mchek = 4 and trem2 like '%' + @s + '%' and mprime = @o or mchek = 5 and trem2 like '%' + @s + '%' and mprime = @o or mchek = 6 and trem2 like '%' + @s + '%' and mprime = @o order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, csud)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@s", strng22)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@o", tmp111)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            ' Rows.Add appends after the rows added for earlier items. i_0 is
                            ' incremented once per data row, so it stays equal to the index of the
                            ' newly added grid row.
                            DataGridView2.Rows.Add(kk11 + 1)
                            For x = 0 To kk11
                                data_row11 = data_set11.Tables(0).Rows(x)
                                i_0 += 1
                                With DataGridView2
                                    ' In this branch, cells are addressed by column name instead
                                    ' of position. The close_lan language choice works the same
                                    ' way as in the other branches.
                                    .Rows(i_0).Cells("Column54").Value = data_row11("mnumber")
                                    If close_lan = 1 Or close_lan = 3 Then
                                        .Rows(i_0).Cells("Column30").Value = data_row11("mname")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i_0).Cells("Column30").Value = data_row11("trem1")
                                    End If
                                    .Rows(i_0).Cells("Column50").Value = data_row11("color")
                                    .Rows(i_0).Cells("Column51").Value = data_row11("from_in")
                                    .Rows(i_0).Cells("Column52").Value = data_row11("trem33")
                                    If close_lan = 1 Or close_lan = 3 Then
                                        .Rows(i_0).Cells("Column31").Value = data_row11("unite1")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i_0).Cells("Column31").Value = data_row11("trem25")
                                    End If
                                    .Rows(i_0).Cells("Column33").Value = data_row11("trem10")
                                    If close_lan = 1 Or close_lan = 3 Then
                                        .Rows(i_0).Cells("Column34").Value = data_row11("unite2")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i_0).Cells("Column34").Value = data_row11("trem28")
                                    End If
                                    .Rows(i_0).Cells("Column35").Value = data_row11("trem11")
                                    If close_lan = 1 Or close_lan = 3 Then
                                        .Rows(i_0).Cells("Column36").Value = data_row11("unite3")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i_0).Cells("Column36").Value = data_row11("trem29")
                                    End If
                                    .Rows(i_0).Cells("Column37").Value = data_row11("trem34")
                                    ' Pricing is read through the DataSet row x, which is the same
                                    ' row as data_row11. "0" copies pro1 to pro6 into Column38 to
                                    ' Column42 and Column45.
                                    If data_set11.Tables(0).Rows(x)("pricing") = "0" Then
                                        .Rows(i_0).Cells("Column38").Value = data_row11("pro1")
                                        .Rows(i_0).Cells("Column39").Value = data_row11("pro2")
                                        .Rows(i_0).Cells("Column40").Value = data_row11("pro3")
                                        .Rows(i_0).Cells("Column41").Value = data_row11("pro4")
                                        .Rows(i_0).Cells("Column42").Value = data_row11("pro5")
                                        .Rows(i_0).Cells("Column45").Value = data_row11("pro6")
                                    ElseIf data_set11.Tables(0).Rows(x)("pricing") = "1" Then
                                        ' Both trem35 and pro1 go through Val here, so a
                                        ' non-numeric markup counts as 0 and the price equals
                                        ' trem35. For example, trem35 = 80 and pro1 = 25 gives 80
                                        ' * 25 / 100 + 80 = 100.
                                        .Rows(i_0).Cells("Column38").Value = (Val(data_row11("trem35")) * Val(data_row11("pro1")) / 100) + Val(data_row11("trem35"))
                                        .Rows(i_0).Cells("Column39").Value = (Val(data_row11("trem35")) * Val(data_row11("pro2")) / 100) + Val(data_row11("trem35"))
                                        .Rows(i_0).Cells("Column40").Value = (Val(data_row11("trem35")) * Val(data_row11("pro3")) / 100) + Val(data_row11("trem35"))
                                        .Rows(i_0).Cells("Column41").Value = (Val(data_row11("trem35")) * Val(data_row11("pro4")) / 100) + Val(data_row11("trem35"))
                                        .Rows(i_0).Cells("Column42").Value = (Val(data_row11("trem35")) * Val(data_row11("pro5")) / 100) + Val(data_row11("trem35"))
                                        .Rows(i_0).Cells("Column45").Value = (Val(data_row11("trem35")) * Val(data_row11("pro6")) / 100) + Val(data_row11("trem35"))
                                    End If
                                    ' Column46 to Column48 receive the unchanged trem35, trem36
                                    ' and trem37 values for every row, whatever the pricing mode.
                                    .Rows(i_0).Cells("Column46").Value = data_row11("trem35")
                                    .Rows(i_0).Cells("Column47").Value = data_row11("trem36")
                                    .Rows(i_0).Cells("Column48").Value = data_row11("trem37")
                                End With
                            Next
                        End If
                    Next
                    ' The count shown is the total across all ListBox7 items, so a row matched by
                    ' two items is counted twice. This branch does not Reset data_set11. Each
                    ' item's query replaces it with a new DataSet instead.
                    Label31.Text = i_0 + 1
                End If
                ' Column visibility is reapplied after every search, whichever mode ran. Each bas
                ' flag from bas291 to bas309 controls one column: "1" shows it, and any other
                ' value hides it. In this block, bas291 controls Column30, which holds the name or
                ' trem1 text.
                If bas291 = "1" Then
                    Column30.Visible = True
                Else
                    Column30.Visible = False
                End If
                If bas292 = "1" Then
                    Column50.Visible = True
                Else
                    Column50.Visible = False
                End If
                If bas293 = "1" Then
                    Column51.Visible = True
                Else
                    Column51.Visible = False
                End If
                If bas294 = "1" Then
                    Column52.Visible = True
                Else
                    Column52.Visible = False
                End If
                ' bas295 to bas299 control the unit and trem10/trem11 columns, Column31 and
                ' Column33 to Column36, following the same rule that only "1" shows a column.
                If bas295 = "1" Then
                    Column31.Visible = True
                Else
                    Column31.Visible = False
                End If
                If bas296 = "1" Then
                    Column33.Visible = True
                Else
                    Column33.Visible = False
                End If
                If bas297 = "1" Then
                    Column34.Visible = True
                Else
                    Column34.Visible = False
                End If
                If bas298 = "1" Then
                    Column35.Visible = True
                Else
                    Column35.Visible = False
                End If
                If bas299 = "1" Then
                    Column36.Visible = True
                Else
                    Column36.Visible = False
                End If
                If bas300 = "1" Then
                    Column37.Visible = True
                Else
                    Column37.Visible = False
                End If
                ' bas301 to bas306 control the six price columns, Column38 to Column42 and
                ' Column45. Hiding them does not remove the values already written.
                If bas301 = "1" Then
                    Column38.Visible = True
                Else
                    Column38.Visible = False
                End If
                If bas302 = "1" Then
                    Column39.Visible = True
                Else
                    Column39.Visible = False
                End If
                If bas303 = "1" Then
                    Column40.Visible = True
                Else
                    Column40.Visible = False
                End If
                If bas304 = "1" Then
                    Column41.Visible = True
                Else
                    Column41.Visible = False
                End If
                If bas305 = "1" Then
                    Column42.Visible = True
                Else
                    Column42.Visible = False
                End If
                If bas306 = "1" Then
                    Column45.Visible = True
                Else
                    Column45.Visible = False
                End If
                ' bas307 to bas309 control Column46 to Column48, which hold the trem35, trem36 and
                ' trem37 values.
                If bas307 = "1" Then
                    Column46.Visible = True
                Else
                    Column46.Visible = False
                End If
                If bas308 = "1" Then
                    Column47.Visible = True
                Else
                    Column47.Visible = False
                End If
                If bas309 = "1" Then
                    Column48.Visible = True
                Else
                    Column48.Visible = False
                End If
                ' These helpers run only after the grid is filled and the column visibility is
                ' set, so they work on the final set of rows for this search.
                Coloring_rows_DataGridView1(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)
                ' Focus and the caret return to the end of TextBox10 with nothing selected, so the
                ' user can keep typing to refine the search.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = "0"
            End If
        Catch ex As Exception
            ' Any exception thrown during the search or grid filling is shown as a warning box
            ' titled with the code A2131. Rows added before the failure stay in the grid, and
            ' Label31 keeps whatever value it had.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub

End Class
