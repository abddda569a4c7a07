' Reruns an item search against the treetable1 table when Process4 exits and shows the hits in
' DataGridView2, but only while Panel3 is visible. The search text from TextBox10 and an optional
' filter from ComboBox5 go as SQL parameters into one of three query styles, picked by
' RadioButton6, RadioButton7 or RadioButton8. Each fetched row is copied cell by cell into the
' grid. close_lan decides which name and unit fields are shown, and each row's pricing flag
' decides whether the six price cells are copied or computed from a base value. After filling, the
' bas291 to bas309 flags set column visibility, the row count goes to Label31, and focus returns
' to the search box.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Public Class form253
    Inherits Form


    ''' <summary>
    ''' This handler works on state it does not declare. strsql11, data_adapter11, data_set11, kk11
    ''' and data_row11 live outside this method, so each run overwrites whatever an earlier search
    ''' left in them, and CSUD supplies the connection for every query.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited

        ' Any exception from the queries or the grid writes is caught at the end and shown as a
        ' message. By then the grid may hold only part of the rows.
        Try

            ' Nothing happens while Panel3 is hidden, so the grid keeps its previous contents.
            If Panel3.Visible = True Then
                Dim prime, yy As String
                With DataGridView2
                    ' prime is the trimmed ComboBox5 text and is used only as the mprime
                    ' parameter.
                    prime = Me.ComboBox5.Text.Trim
                    yy = Me.TextBox10.Text.Trim
                    ' The string "1" is converted to a number for the comparison, so any search
                    ' text of zero or one character after trimming stops the search here, whatever
                    ' ComboBox5 holds. For example, "a" clears the grid and shows 0, while "ab"
                    ' goes on to query.
                    If ((yy = "" And Me.ComboBox5.Text = "") Or (yy.Length <= "1")) Then
                        ' Clearing here keeps stale hits from a longer, earlier search text off
                        ' the screen.
                        DataGridView2.Rows.Clear()
                        TextBox10.Select()
                        TextBox10.Focus()
                        ' Putting the caret at the end of the text lets the user keep typing
                        ' without overwriting what is already there.
                        TextBox10.SelectionStart = TextBox10.Text.Length
                        TextBox10.SelectionLength = "0"
                        ' Label31 shows the hit count, so it is reset to 0 together with the grid.
                        Label31.Text = 0
                        Return
                    End If
                    If (ttranim1 = "rr" And yy = "0") Or (ttranim1 = "rr" And yy = "1") Then
                        Return
                    End If
                    ' The grid is emptied before any branch runs. If none of the three radio
                    ' buttons is checked, the grid ends up empty while Label31 keeps its old
                    ' count.
                    DataGridView2.Rows.Clear()
                    If RadioButton6.Checked = True Then
                        If Me.ComboBox5.Text.Trim = "" Then
                            ' SQL gives AND higher precedence than OR, so the WHERE clause is four
                            ' alternatives, one for each mchek value 1, 4, 5 and 6, each with its
                            ' own trem2 test. The search text is wrapped in % on both sides, so it
                            ' may occur anywhere in trem2, and results are sorted by mfraction.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @yy + '%' or mchek = 4 and trem2 like '%' + @yy + '%' or mchek = 5 and trem2 like '%' + @yy + '%' or mchek = 6 and trem2 like '%' + @yy + '%' order by mfraction"
                        Else
                            ' These are the same four alternatives, but each one also requires
                            ' mprime to equal the trimmed ComboBox5 text, so the filter applies to
                            ' every mchek value and not only the last.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @yy + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @yy + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @yy + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @yy + '%' and mprime = @prime order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' Passing the text as a parameter keeps quotes in it from breaking the
                        ' statement, but %, _ and [ typed by the user still act as LIKE wildcards.
                        ' @prime is added even when the chosen statement does not use it.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@yy", yy)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", prime)
                        data_set11 = New DataSet
                        ' Fill opens the connection if it is closed, runs the query, closes it
                        ' again if Fill opened it, and leaves the result in table 0.
                        data_adapter11.Fill(data_set11)
                        ' kk11 is the index of the last result row, so it is -1 when nothing
                        ' matched.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            ' Rows.Add with a count appends that many empty rows at once. Since
                            ' the grid was cleared above, grid row i lines up with result row i.
                            DataGridView2.Rows.Add(kk11 + 1)
                            ' Column 0 is never written by this loop; the data starts at cell 1.
                            For i As Integer = "0" To kk11
                                With DataGridView2
                                    .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                    ' close_lan picks which set of name and unit fields to show.
                                    ' The values 1 or 3 use mname and unite1 to unite3, and 2 uses
                                    ' trem1, trem25, trem28 and trem29. For any other value, cells
                                    ' 2, 6, 8 and 10 stay empty.
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                    End If
                                    .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                    .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                    .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                    End If
                                    .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                    End If
                                    .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                    End If
                                    .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                                    ' When pricing is "0", the six stored prices pro1 to pro6 are
                                    ' shown as they are. For any value other than "0" or "1",
                                    ' cells 12 to 17 stay empty.
                                    If data_set11.Tables(0).Rows(i)("pricing") = "0" Then
                                        .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i)("pro1")
                                        .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i)("pro2")
                                        .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i)("pro3")
                                        .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i)("pro4")
                                        .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i)("pro5")
                                        .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i)("pro6")
                                    ElseIf data_set11.Tables(0).Rows(i)("pricing") = "1" Then
                                        ' When pricing is "1", each proN is a percentage added on
                                        ' top of the base value in trem35. For example, trem35 200
                                        ' and pro1 15 give 200 * 15 / 100 + 200 = 230. Val reads
                                        ' leading digits from trem35 and gives 0 for text with
                                        ' none.
                                        .Rows(i).Cells(12).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro1")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(13).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro2")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(14).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro3")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(15).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro4")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(16).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro5")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(17).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro6")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    End If
                                    ' The base value trem35 is also shown on its own in cell 18,
                                    ' whichever pricing mode applies.
                                    .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i)("trem35")
                                    .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i)("trem36")
                                    .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i)("trem37")
                                End With
                            Next
                            ' Reset drops the fetched tables, so after this the data lives only in
                            ' the grid.
                            data_set11.Reset()
                            ' kk11 + 1 is the number of hits, since kk11 is a zero-based last
                            ' index.
                            Label31.Text = kk11 + 1
                        Else
                            Label31.Text = 0
                        End If
                    ElseIf RadioButton7.Checked = True Then
                        If Me.ComboBox5.Text.Trim = "" Then
                            ' Unlike the RadioButton6 query, the text has a % only after it, so
                            ' trem2 must start with the search text.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @yy + '%' or mchek = 4 and trem2 like @yy + '%' or mchek = 5 and trem2 like @yy + '%' or mchek = 6 and trem2 like @yy + '%' order by mfraction"
                        Else
                            ' This is the prefix match with the mprime filter repeated in each of
                            ' the four mchek alternatives.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @yy + '%' and mprime = @prime or mchek = 4 and trem2 like @yy + '%' and mprime = @prime or mchek = 5 and trem2 like @yy + '%' and mprime = @prime or mchek = 6 and trem2 like @yy + '%' and mprime = @prime order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@yy", yy)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", prime)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' The fill is the same as in the RadioButton6 branch: cells by index,
                        ' close_lan choosing the name and unit fields, and pricing choosing
                        ' between stored and computed prices.
                        If kk11 >= 0 Then
                            DataGridView2.Rows.Add(kk11 + 1)
                            For i As Integer = "0" To kk11
                                With DataGridView2
                                    .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                    End If
                                    .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                    .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                    .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                    End If
                                    .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                    End If
                                    .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                    ElseIf close_lan = 2 Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                    End If
                                    .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                                    If data_set11.Tables(0).Rows(i)("pricing") = "0" Then
                                        .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i)("pro1")
                                        .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i)("pro2")
                                        .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i)("pro3")
                                        .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i)("pro4")
                                        .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i)("pro5")
                                        .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i)("pro6")
                                    ElseIf data_set11.Tables(0).Rows(i)("pricing") = "1" Then
                                        .Rows(i).Cells(12).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro1")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(13).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro2")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(14).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro3")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(15).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro4")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(16).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro5")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                        .Rows(i).Cells(17).Value = ((Val(data_set11.Tables(0).Rows(i)("trem35")) * data_set11.Tables(0).Rows(i)("pro6")) / 100) + Val(data_set11.Tables(0).Rows(i)("trem35"))
                                    End If
                                    .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i)("trem35")
                                    .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i)("trem36")
                                    .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i)("trem37")
                                End With
                            Next
                            data_set11.Reset()
                            Label31.Text = kk11 + 1
                        Else
                            Label31.Text = 0
                        End If
                    ElseIf RadioButton8.Checked = True Then
                        Dim iii As Integer, jjj As String
                        Dim oo As Integer
                        ' go_research receives the search text. The loop below then runs one
                        ' contains-search for each item in ListBox7, so the grid shows all their
                        ' hits in list order.
                        go_research(yy)
                        ' oo is the grid row last written and starts at -1, so the first hit lands
                        ' in row 0 and the count at the end is oo + 1.
                        oo = -1

                        For iii = 0 To ListBox7.Items.Count - 1
                            jjj = ListBox7.Items(iii)
                            ' The mprime filter is chosen again for each list item, in the same
                            ' way as in the other branches.
                            If Me.ComboBox5.Text.Trim = "" Then
                                strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @jjj + '%' or mchek = 4 and trem2 like '%' + @jjj + '%' or mchek = 5 and trem2 like '%' + @jjj + '%' or mchek = 6 and trem2 like '%' + @jjj + '%' order by mfraction"
                            Else
                                strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @jjj + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @jjj + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @jjj + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @jjj + '%' and mprime = @prime order by mfraction"
                            End If
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@jjj", jjj)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", prime)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                ' Rows are appended for each term's hits without clearing, and
                                ' nothing removes duplicates, so a record whose trem2 matches two
                                ' list items appears twice.
                                DataGridView2.Rows.Add(kk11 + 1)
                                For i As Integer = "0" To kk11
                                    ' i indexes the current result set while oo keeps counting
                                    ' across all terms. Using i as the grid row here would
                                    ' overwrite the rows written for earlier terms.
                                    data_row11 = data_set11.Tables(0).Rows(i)
                                    oo = oo + 1
                                    ' This branch writes the same source fields as the others but
                                    ' addresses cells by column name, so a change to the column
                                    ' layout has to be matched in both addressing styles.
                                    DataGridView2.Rows(oo).Cells("Column54").Value = data_row11("mnumber")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        DataGridView2.Rows(oo).Cells("Column30").Value = data_row11("mname")
                                    ElseIf close_lan = 2 Then
                                        DataGridView2.Rows(oo).Cells("Column30").Value = data_row11("trem1")
                                    End If
                                    DataGridView2.Rows(oo).Cells("Column50").Value = data_row11("color")
                                    DataGridView2.Rows(oo).Cells("Column51").Value = data_row11("from_in")
                                    DataGridView2.Rows(oo).Cells("Column52").Value = data_row11("trem33")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        DataGridView2.Rows(oo).Cells("Column31").Value = data_row11("unite1")
                                    ElseIf close_lan = 2 Then
                                        DataGridView2.Rows(oo).Cells("Column31").Value = data_row11("trem25")
                                    End If
                                    DataGridView2.Rows(oo).Cells("Column33").Value = data_row11("trem10")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        DataGridView2.Rows(oo).Cells("Column34").Value = data_row11("unite2")
                                    ElseIf close_lan = 2 Then
                                        DataGridView2.Rows(oo).Cells("Column34").Value = data_row11("trem28")
                                    End If
                                    DataGridView2.Rows(oo).Cells("Column35").Value = data_row11("trem11")
                                    If close_lan = 1 Or close_lan = "3" Then
                                        DataGridView2.Rows(oo).Cells("Column36").Value = data_row11("unite3")
                                    ElseIf close_lan = 2 Then
                                        DataGridView2.Rows(oo).Cells("Column36").Value = data_row11("trem29")
                                    End If
                                    DataGridView2.Rows(oo).Cells("Column37").Value = data_row11("trem34")
                                    ' The pricing flag is read through the result table, which is
                                    ' the same row that data_row11 holds.
                                    If data_set11.Tables(0).Rows(i)("pricing") = "0" Then
                                        DataGridView2.Rows(oo).Cells("Column38").Value = data_row11("pro1")
                                        DataGridView2.Rows(oo).Cells("Column39").Value = data_row11("pro2")
                                        DataGridView2.Rows(oo).Cells("Column40").Value = data_row11("pro3")
                                        DataGridView2.Rows(oo).Cells("Column41").Value = data_row11("pro4")
                                        DataGridView2.Rows(oo).Cells("Column42").Value = data_row11("pro5")
                                        DataGridView2.Rows(oo).Cells("Column45").Value = data_row11("pro6")
                                    ElseIf data_set11.Tables(0).Rows(i)("pricing") = "1" Then
                                        ' Here both trem35 and proN pass through Val before the
                                        ' same markup formula, so a proN with no digits counts as
                                        ' 0 and the cell gets just trem35.
                                        DataGridView2.Rows(oo).Cells("Column38").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro1"))) / 100) + (Val(data_row11("trem35")))
                                        DataGridView2.Rows(oo).Cells("Column39").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro2"))) / 100) + (Val(data_row11("trem35")))
                                        DataGridView2.Rows(oo).Cells("Column40").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro3"))) / 100) + (Val(data_row11("trem35")))
                                        DataGridView2.Rows(oo).Cells("Column41").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro4"))) / 100) + (Val(data_row11("trem35")))
                                        DataGridView2.Rows(oo).Cells("Column42").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro5"))) / 100) + (Val(data_row11("trem35")))
                                        DataGridView2.Rows(oo).Cells("Column45").Value = ((Val(data_row11("trem35")) * Val(data_row11("pro6"))) / 100) + (Val(data_row11("trem35")))
                                    End If
                                    DataGridView2.Rows(oo).Cells("Column46").Value = data_row11("trem35")
                                    DataGridView2.Rows(oo).Cells("Column47").Value = data_row11("trem36")
                                    DataGridView2.Rows(oo).Cells("Column48").Value = data_row11("trem37")
                                Next i
                            End If
                        Next iii
                        ' With an empty ListBox7, oo stays -1 and the count shown is 0.
                        Label31.Text = oo + 1
                    End If
                    ' Column visibility is set after whichever branch filled the grid. Each flag
                    ' from bas291 to bas309 that equals "1" shows its column, and any other value
                    ' hides it, so hidden columns still receive their data.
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
                    ' Both helpers get the grid only after all rows are written, so they see the
                    ' final set of rows.
                    Coloring_rows_DataGridView1(DataGridView2)
                    AutoNumberDataGridRows(DataGridView2)
                    ' Focus goes back to the search box with the caret at the end, as on the
                    ' early-exit path.
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = "0"
                End With
            End If
        Catch ex As Exception
            ' Only the message text is shown and the exception is not rethrown, so the event
            ' handler ends normally with whatever the grid holds at that point.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub


End Class
