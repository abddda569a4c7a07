' When Process4 raises Exited and Panel3 is showing, the form reruns a search of treetable1 and
' rebuilds DataGridView2 from the results. The search text comes from TextBox10 and the optional
' filter on mprime from ComboBox5. RadioButton6, RadioButton7 and RadioButton8 choose
' contains-matching, prefix-matching, or one contains query per ListBox7 item. Each query fills
' data_set11 through data_adapter11, and its rows are copied cell by cell into the grid. Label31
' shows the row count, the bas291–bas309 flags decide which columns are visible, and focus returns
' to TextBox10 with the caret at the end of the text.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Imaging
Imports QRCoder
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Imports System.Media
Imports System.Drawing.Drawing2D
Imports System.Xml.XPath
Imports DesktopSerialIO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class Form103
    Inherits Form

    ''' <summary>
    ''' Every path through this handler either returns early after clearing the grid, or clears the
    ''' grid, refills it from the database and then applies column visibility, row colouring and
    ''' numbering, in that order.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try

            ' The whole refresh runs only while Panel3 is visible. Otherwise the event is ignored.
            If Panel3.Visible = True Then

                Dim w11 As String
                Dim w15 As String

                ' Both inputs are trimmed, so leading and trailing spaces neither count toward the
                ' length check below nor reach the LIKE pattern.
                w11 = ComboBox5.Text.Trim
                w15 = TextBox10.Text.Trim

                ' And binds tighter than Or, so this reads (w15 empty And ComboBox5 empty) Or w15
                ' length ≤ 1. The second part alone catches any search text of 0 or 1 characters
                ' whatever the combo holds. For example, "a" clears the grid, and "ab" goes on to
                ' query. The string "1" is converted to a number for the comparison.
                If w15 = "" And ComboBox5.Text = "" Or w15.Length <= "1" Then
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = "0"
                    ' The count label is reset to 0 to match the emptied grid.
                    Label31.Text = 0
                    Exit Sub

                ElseIf ttranim1 = "rr" And w15 = "0" Then
                    Exit Sub
                ElseIf ttranim1 = "rr" And w15 = "1" Then
                    Exit Sub
                End If
                ' The grid is emptied before any mode adds rows, so grid row indexes start at 0
                ' and line up with result row indexes in the modes below.
                DataGridView2.Rows.Clear()
                ' If none of the three buttons is checked, no query runs, the grid stays empty and
                ' Label31 keeps its previous value.
                If RadioButton6.Checked = True Then

                    ' An empty ComboBox5 drops the mprime condition, so rows of every mprime value
                    ' can match.
                    If ComboBox5.Text.Trim = "" Then
                        ' SQL evaluates AND before OR, so the WHERE clause is four groups, one for
                        ' each mchek value (1, 4, 5, 6), each repeating the trem2 test. For
                        ' example, w15 "ab" gives trem2 LIKE '%ab%', matching both "cab" and
                        ' "abc". Results are ordered by mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @w15 + '%' or mchek = 4 and trem2 like'%' + @w15 + '%' or mchek = 5 and trem2 like'%' + @w15 + '%' or mchek = 6 and trem2 like'%' + @w15 + '%' order by mfraction"
                    Else
                        ' Same four mchek groups, but each group also requires mprime to equal the
                        ' ComboBox5 text.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @w15 + '%' and mprime = @w11 or mchek = 4 and trem2 like'%' + @w15 + '%' and mprime = @w11 or mchek = 5 and trem2 like'%' + @w15 + '%' and mprime = @w11 or mchek = 6 and trem2 like'%' + @w15 + '%' and mprime = @w11 order by mfraction"
                    End If
                    ' The search text is passed as a parameter, not spliced into the SQL. Any % or
                    ' _ the user types still acts as a LIKE wildcard inside the pattern.
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@w15", w15)
                    ' @w11 is added in both branches. The query text without mprime never
                    ' references it.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@w11", w11)
                    data_set11 = New DataSet
                    ' A fresh DataSet is filled each time, so Tables(0) holds only this query's
                    ' rows.
                    data_adapter11.Fill(data_set11)

                    ' kk11 is the index of the last result row, so it is -1 when nothing matched,
                    ' and the grid-filling branch is then skipped.
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    If kk11 >= 0 Then

                        ' Rows.Add with a count appends that many empty rows in one call. Because
                        ' the grid was just cleared, grid row ii receives result row ii.
                        DataGridView2.Rows.Add(kk11 + 1)

                        ' The string "0" is converted to the Integer start value.
                        For ii As Integer = "0" To kk11

                            With Me.DataGridView2


                                ' Cells are addressed by position from 1 to 20. Cell 0 is not
                                ' written in this loop.
                                .Rows(ii).Cells(1).Value = data_set11.Tables(0).Rows(ii)("mnumber")
                                ' close_lan "1" or "3" shows the mname and unite columns, while
                                ' "2" shows trem1 and trem25/trem28/trem29 instead. Any other
                                ' value leaves cells 2, 6, 8 and 10 blank.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(2).Value = data_set11.Tables(0).Rows(ii)("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(2).Value = data_set11.Tables(0).Rows(ii)("trem1")
                                End If
                                .Rows(ii).Cells(3).Value = data_set11.Tables(0).Rows(ii)("color")
                                .Rows(ii).Cells(4).Value = data_set11.Tables(0).Rows(ii)("from_in")
                                .Rows(ii).Cells(5).Value = data_set11.Tables(0).Rows(ii)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(6).Value = data_set11.Tables(0).Rows(ii)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(6).Value = data_set11.Tables(0).Rows(ii)("trem25")
                                End If
                                .Rows(ii).Cells(7).Value = data_set11.Tables(0).Rows(ii)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(8).Value = data_set11.Tables(0).Rows(ii)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(8).Value = data_set11.Tables(0).Rows(ii)("trem28")
                                End If
                                .Rows(ii).Cells(9).Value = data_set11.Tables(0).Rows(ii)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(10).Value = data_set11.Tables(0).Rows(ii)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(10).Value = data_set11.Tables(0).Rows(ii)("trem29")
                                End If
                                .Rows(ii).Cells(11).Value = data_set11.Tables(0).Rows(ii)("trem34")
                                ' The pricing field is compared to a string through late-bound
                                ' conversion. "0" copies pro1–pro6 as stored, "1" derives them
                                ' from trem35, and any other value leaves cells 12–17 blank.
                                If data_set11.Tables(0).Rows(ii)("pricing") = "0" Then
                                    .Rows(ii).Cells(12).Value = data_set11.Tables(0).Rows(ii)("pro1")
                                    .Rows(ii).Cells(13).Value = data_set11.Tables(0).Rows(ii)("pro2")
                                    .Rows(ii).Cells(14).Value = data_set11.Tables(0).Rows(ii)("pro3")
                                    .Rows(ii).Cells(15).Value = data_set11.Tables(0).Rows(ii)("pro4")
                                    .Rows(ii).Cells(16).Value = data_set11.Tables(0).Rows(ii)("pro5")
                                    .Rows(ii).Cells(17).Value = data_set11.Tables(0).Rows(ii)("pro6")

                                ElseIf data_set11.Tables(0).Rows(ii)("pricing") = "1" Then

                                    ' Each pro value is treated as a percentage added on top of
                                    ' trem35. For example, trem35 = 200 and pro1 = 15 gives
                                    ' 200*15/100 + 200 = 230. Val turns non-numeric trem35 text
                                    ' into 0, and pro1 is converted by late binding.
                                    .Rows(ii).Cells(12).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro1"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(13).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro2"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(14).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro3"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(15).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro4"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(16).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro5"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(17).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro6"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))

                                End If
                                ' Cell 18 always shows the raw trem35 value that the pricing "1"
                                ' formula uses as its base.
                                .Rows(ii).Cells(18).Value = data_set11.Tables(0).Rows(ii)("trem35")
                                .Rows(ii).Cells(19).Value = data_set11.Tables(0).Rows(ii)("trem36")
                                .Rows(ii).Cells(20).Value = data_set11.Tables(0).Rows(ii)("trem37")

                            End With

                        Next
                        ' The DataSet is cleared once its rows have been copied into the grid. Its
                        ' values are no longer needed after that.
                        data_set11.Reset()
                        ' The count shown is kk11 + 1, the number of rows copied. For example,
                        ' kk11 = 4 shows 5.
                        Label31.Text = kk11 + 1
                    Else
                        ' No match: the grid stays empty and the count shows 0.
                        Label31.Text = 0
                    End If

                ElseIf RadioButton7.Checked = True Then

                    ' Prefix mode follows the same ComboBox5 rule. When the combo has text, mprime
                    ' must equal it.
                    If ComboBox5.Text.Trim = "" Then

                        ' Only the leading wildcard is dropped, so trem2 must start with the
                        ' search text. For example, "ab" matches "abc" but not "cab".
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @w15 + '%' or mchek = 4 and trem2 like @w15 + '%' or mchek = 5 and trem2 like @w15 + '%' or mchek = 6 and trem2 like @w15 + '%' order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @w15 + '%' and mprime = @w11 or mchek = 4 and trem2 like @w15 + '%' and mprime = @w11 or mchek = 5 and trem2 like @w15 + '%' and mprime = @w11 or mchek = 6 and trem2 like @w15 + '%' and mprime = @w11 order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@w15", w15)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@w11", w11)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)

                    ' From here on the copy into the grid matches the contains branch: the same
                    ' cell positions, close_lan choices and pricing rules.
                    kk11 = data_set11.Tables(0).Rows.Count - 1

                    If kk11 >= 0 Then

                        DataGridView2.Rows.Add(kk11 + 1)

                        For ii As Integer = "0" To kk11

                            With Me.DataGridView2


                                .Rows(ii).Cells(1).Value = data_set11.Tables(0).Rows(ii)("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(2).Value = data_set11.Tables(0).Rows(ii)("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(2).Value = data_set11.Tables(0).Rows(ii)("trem1")
                                End If
                                .Rows(ii).Cells(3).Value = data_set11.Tables(0).Rows(ii)("color")
                                .Rows(ii).Cells(4).Value = data_set11.Tables(0).Rows(ii)("from_in")
                                .Rows(ii).Cells(5).Value = data_set11.Tables(0).Rows(ii)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(6).Value = data_set11.Tables(0).Rows(ii)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(6).Value = data_set11.Tables(0).Rows(ii)("trem25")
                                End If
                                .Rows(ii).Cells(7).Value = data_set11.Tables(0).Rows(ii)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(8).Value = data_set11.Tables(0).Rows(ii)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(8).Value = data_set11.Tables(0).Rows(ii)("trem28")
                                End If
                                .Rows(ii).Cells(9).Value = data_set11.Tables(0).Rows(ii)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(ii).Cells(10).Value = data_set11.Tables(0).Rows(ii)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(ii).Cells(10).Value = data_set11.Tables(0).Rows(ii)("trem29")
                                End If
                                .Rows(ii).Cells(11).Value = data_set11.Tables(0).Rows(ii)("trem34")
                                If data_set11.Tables(0).Rows(ii)("pricing") = "0" Then
                                    .Rows(ii).Cells(12).Value = data_set11.Tables(0).Rows(ii)("pro1")
                                    .Rows(ii).Cells(13).Value = data_set11.Tables(0).Rows(ii)("pro2")
                                    .Rows(ii).Cells(14).Value = data_set11.Tables(0).Rows(ii)("pro3")
                                    .Rows(ii).Cells(15).Value = data_set11.Tables(0).Rows(ii)("pro4")
                                    .Rows(ii).Cells(16).Value = data_set11.Tables(0).Rows(ii)("pro5")
                                    .Rows(ii).Cells(17).Value = data_set11.Tables(0).Rows(ii)("pro6")

                                ElseIf data_set11.Tables(0).Rows(ii)("pricing") = "1" Then


                                    ' Same percentage-on-base formula: trem35 = 50 with pro3 = 10
                                    ' gives 50*10/100 + 50 = 55 in cell 14.
                                    .Rows(ii).Cells(12).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro1"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(13).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro2"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(14).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro3"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(15).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro4"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(16).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro5"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))
                                    .Rows(ii).Cells(17).Value = ((Val(data_set11.Tables(0).Rows(ii)("trem35")) * (data_set11.Tables(0).Rows(ii)("pro6"))) / 100) + (Val(data_set11.Tables(0).Rows(ii)("trem35")))

                                End If
                                .Rows(ii).Cells(18).Value = data_set11.Tables(0).Rows(ii)("trem35")
                                .Rows(ii).Cells(19).Value = data_set11.Tables(0).Rows(ii)("trem36")
                                .Rows(ii).Cells(20).Value = data_set11.Tables(0).Rows(ii)("trem37")

                            End With

                        Next
                        ' The DataSet is cleared after copying, as in the contains branch.
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0

                    End If

                ElseIf RadioButton8.Checked = True Then

                    Dim xf11 As String
                    Dim se11 As Integer

                    ' The search text is handed to go_research, and ListBox7's items are read
                    ' after this call as the list of terms to search.
                    go_research(w15)

                    ' se11 is the last grid row written across all terms. It starts at -1 so the
                    ' first increment addresses row 0. If no term matches, Label31 ends up showing
                    ' 0.
                    se11 = -1
                    ' One query runs for each ListBox7 item. An empty list runs no query and
                    ' leaves the grid empty.
                    For i As Integer = 0 To ListBox7.Items.Count - 1
                        xf11 = ListBox7.Items(i)


                        ' The mprime choice is re-evaluated for every term, although ComboBox5
                        ' does not change during the loop.
                        If ComboBox5.Text.Trim = "" Then
                            ' Each term is matched with contains semantics, using the same four
                            ' mchek groups and mfraction order as the RadioButton6 query.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @xf11 + '%' or mchek = 4 and trem2 like'%' + @xf11 + '%' or mchek = 5 and trem2 like'%' + @xf11 + '%' or mchek = 6 and trem2 like'%' + @xf11 + '%' order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @xf11 + '%' and mprime = @w11 or mchek = 4 and trem2 like'%' + @xf11 + '%' and mprime = @w11 or mchek = 5 and trem2 like'%' + @xf11 + '%' and mprime = @w11 or mchek = 6 and trem2 like'%' + @xf11 + '%' and mprime = @w11 order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' The term is passed as @xf11. ComboBox5's value still goes in as @w11 for
                        ' the filtered form.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@xf11", xf11)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@w11", w11)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)

                        ' A term with no matches adds no grid rows and does not move se11.
                        kk11 = data_set11.Tables(0).Rows.Count - 1

                        If kk11 >= 0 Then
                            ' Each term's batch of rows is appended after the rows of earlier
                            ' terms. A treetable1 row matching several terms is listed once per
                            ' matching term.
                            DataGridView2.Rows.Add(kk11 + 1)

                            For ii As Integer = "0" To kk11

                                ' data_row11 holds the current result row so the cell assignments
                                ' below can read it directly.
                                data_row11 = data_set11.Tables(0).Rows(ii)
                                ' se11 keeps counting across terms. For example, terms yielding 3
                                ' and 2 rows fill grid rows 0–2, then 3–4.
                                se11 = se11 + 1

                                ' This mode addresses cells by column name instead of by position.
                                DataGridView2.Rows(se11).Cells("Column54").Value = data_row11("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(se11).Cells("Column30").Value = data_row11("mname")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(se11).Cells("Column30").Value = data_row11("trem1")
                                End If
                                DataGridView2.Rows(se11).Cells("Column50").Value = data_row11("color")
                                DataGridView2.Rows(se11).Cells("Column51").Value = data_row11("from_in")
                                DataGridView2.Rows(se11).Cells("Column52").Value = data_row11("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(se11).Cells("Column31").Value = data_row11("unite1")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(se11).Cells("Column31").Value = data_row11("trem25")
                                End If
                                DataGridView2.Rows(se11).Cells("Column33").Value = data_row11("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(se11).Cells("Column34").Value = data_row11("unite2")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(se11).Cells("Column34").Value = data_row11("trem28")
                                End If
                                DataGridView2.Rows(se11).Cells("Column35").Value = data_row11("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(se11).Cells("Column36").Value = data_row11("unite3")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(se11).Cells("Column36").Value = data_row11("trem29")
                                End If
                                DataGridView2.Rows(se11).Cells("Column37").Value = data_row11("trem34")
                                ' The same pricing rule applies as in the other modes: "0" copies
                                ' pro1–pro6, "1" derives them from trem35, and any other value
                                ' leaves these cells blank.
                                If data_set11.Tables(0).Rows(ii)("pricing") = "0" Then
                                    DataGridView2.Rows(se11).Cells("Column38").Value = data_row11("pro1")
                                    DataGridView2.Rows(se11).Cells("Column39").Value = data_row11("pro2")
                                    DataGridView2.Rows(se11).Cells("Column40").Value = data_row11("pro3")
                                    DataGridView2.Rows(se11).Cells("Column41").Value = data_row11("pro4")
                                    DataGridView2.Rows(se11).Cells("Column42").Value = data_row11("pro5")
                                    DataGridView2.Rows(se11).Cells("Column45").Value = data_row11("pro6")

                                ElseIf data_set11.Tables(0).Rows(ii)("pricing") = "1" Then


                                    ' Unlike the other modes, both trem35 and the pro value pass
                                    ' through Val, so non-numeric text in either reads as 0. For
                                    ' example, trem35 = 80 and pro1 = 25 gives 80*25/100 + 80 =
                                    ' 100.
                                    DataGridView2.Rows(se11).Cells("Column38").Value = (Val(data_row11("trem35")) * Val(data_row11("pro1"))) / 100 + (Val(data_row11("trem35")))
                                    DataGridView2.Rows(se11).Cells("Column39").Value = (Val(data_row11("trem35")) * Val(data_row11("pro2"))) / 100 + (Val(data_row11("trem35")))
                                    DataGridView2.Rows(se11).Cells("Column40").Value = (Val(data_row11("trem35")) * Val(data_row11("pro3"))) / 100 + (Val(data_row11("trem35")))
                                    DataGridView2.Rows(se11).Cells("Column41").Value = (Val(data_row11("trem35")) * Val(data_row11("pro4"))) / 100 + (Val(data_row11("trem35")))
                                    DataGridView2.Rows(se11).Cells("Column42").Value = (Val(data_row11("trem35")) * Val(data_row11("pro5"))) / 100 + (Val(data_row11("trem35")))
                                    DataGridView2.Rows(se11).Cells("Column45").Value = (Val(data_row11("trem35")) * Val(data_row11("pro6"))) / 100 + (Val(data_row11("trem35")))

                                End If

                                ' The raw trem35, trem36 and trem37 values go to
                                ' Column46–Column48.
                                DataGridView2.Rows(se11).Cells("Column46").Value = data_row11("trem35")
                                DataGridView2.Rows(se11).Cells("Column47").Value = data_row11("trem36")
                                DataGridView2.Rows(se11).Cells("Column48").Value = data_row11("trem37")

                            Next

                        End If

                    Next
                    ' se11 + 1 is the total row count across all terms, using the 3 + 2 example
                    ' above gives 5.
                    Label31.Text = se11 + 1

                End If


                ' The visibility flags are applied after every refresh, including when no radio
                ' button was checked. Each bas291–bas309 flag shows its column only when it equals
                ' "1", and any other value hides it.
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

                ' Column38–Column42 and Column45 hold the six price cells that the pricing rule
                ' writes.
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

                ' Column46–Column48 hold trem35, trem36 and trem37.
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

                ' These run after every row is written and the column visibility is set, so they
                ' see the grid's final contents.
                Coloring_rows_DataGridView1(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)

                ' Focus goes back to the search box with the caret after the last character, so
                ' the user can keep typing without selecting text.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                ' The string "0" is converted to Integer, leaving no text selected.
                TextBox10.SelectionLength = "0"

            End If
        Catch ex As Exception

            ' Any exception from the queries or from converting a cell value ends the refresh at
            ' that point. Rows already written stay in the grid, and the message is shown under
            ' the title code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")

        End Try

    End Sub

End Class
