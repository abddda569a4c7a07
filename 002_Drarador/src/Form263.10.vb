' Refreshes an item search grid when the process behind Process4 exits. The text in TextBox10,
' plus an optional ComboBox5 value matched against mprime, drives SQL Server queries on
' treetable1, and the matching rows are copied into DataGridView2. Three radio buttons pick the
' search mode. RadioButton6 matches the text anywhere in trem2, RadioButton7 matches it as a
' prefix, and RadioButton8 runs one contains query for each entry of ListBox7 after calling
' go_research. While rows are copied, close_lan picks the name and unit columns and each row's
' pricing flag decides how the six price cells are filled. The bas291 to bas309 flags then set
' which columns are visible. The query text, adapter, data set and row counters are not locals, so
' every run overwrites them.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole body sits in one Try, and nothing happens unless Panel3 is visible when the
    ''' process exits; with Panel3 hidden, the grid and Label31 keep their old contents.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As System.EventArgs) Handles Process4.Exited
        Try
            If Panel3.Visible = True Then

                ' Both inputs are trimmed, so leading or trailing spaces neither count toward the
                ' length test below nor reach the LIKE patterns.
                Dim item_filter4 As String = ComboBox5.Text.Trim
                Dim itext As String = TextBox10.Text.Trim

                ' And binds tighter than Or, so this reads (text empty and filter empty) or (text
                ' length at most 1). Empty text already has length 0, so the test is true exactly
                ' when the trimmed text has zero or one character, whatever ComboBox5 holds. For
                ' example "a" clears the grid and "ab" searches. The string "1" is converted to a
                ' number for the comparison.
                If itext = "" And ComboBox5.Text = "" Or itext.Length <= "1" Then
                    ' A too-short search empties the grid, sets the count to 0 and puts the caret
                    ' back at the end of the text box, so the user can keep typing without losing
                    ' what is there.
                    DataGridView2.Rows.Clear()

                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    ' The string "0" converts to the integer 0, so nothing is left selected.
                    TextBox10.SelectionLength = "0"
                    Label31.Text = 0

                    Exit Sub
                Else
                    If ttranim1 = "rr" And itext = "0" Or ttranim1 = "rr" And itext = "1" Then Exit Sub

                    ' Old results are cleared before any branch fills the grid, so new rows start
                    ' at index 0 and the grid row index lines up with the result row index.
                    DataGridView2.Rows.Clear()
                    If RadioButton6.Checked = True Then

                        ' Without a filter, a row matches when mchek is 1, 4, 5 or 6 and trem2
                        ' contains the text. SQL AND binds tighter than OR, so each mchek value
                        ' forms its own AND group. With a filter, each group also requires mprime
                        ' to equal ComboBox5's text. For example, the text "ab" matches trem2
                        ' values "ab12" and "xabx".
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @itext + '%' or mchek = 4 and trem2 like'%' + @itext + '%' or mchek = 5 and trem2 like'%' + @itext + '%' or mchek = 6 and trem2 like'%' + @itext + '%' order by mfraction"

                        Else

                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 4 and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 5 and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 6 and trem2 like'%' + @itext + '%' and mprime = @filter order by mfraction"
                        End If

                        ' The search text and filter go in as parameters, and the % wildcards are
                        ' joined around @itext inside the SQL. A % or _ typed by the user still
                        ' acts as a LIKE wildcard. @filter is added even when the chosen statement
                        ' does not reference it.
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@itext", itext)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@filter", item_filter4)
                        ' A fresh DataSet each run means Tables(0) holds only this query's rows.
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)


                        ' kk11 holds the last row index, so it is -1 when nothing matched. For 3
                        ' matches it is 2, Rows.Add(3) creates grid rows 0 to 2, and the loop runs
                        ' i = 0 to 2.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            DataGridView2.Rows.Add(kk11 + 1)
                            For i As Integer = 0 To kk11
                                With DataGridView2
                                    ' Cells are addressed by position here, starting at 1; cell 0
                                    ' is not written by this method.
                                    .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i).Item("mnumber")
                                    'mname
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("mname")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("trem1")
                                    End If
                                    ' Cells 3, 4, 5, 7, 9 and 11 take color, from_in, trem33,
                                    ' trem10, trem11 and trem34 whatever close_lan holds.
                                    .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i).Item("color")
                                    .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i).Item("from_in")
                                    .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i).Item("trem33")

                                    'trem25
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("unite1")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("trem25")
                                    End If

                                    .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i).Item("trem10")
                                    'unite2
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("unite2")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("trem28")
                                    End If

                                    .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i).Item("trem11")
                                    'unite3
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("unite3")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("trem29")
                                    End If

                                    .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i).Item("trem34")
                                    ' Pricing "0" copies the six stored values pro1 to pro6
                                    ' straight into cells 12 to 17. Pricing "1" treats each proN
                                    ' as a percentage added on top of trem35. Any other pricing
                                    ' value leaves the six cells empty.
                                    If data_set11.Tables(0).Rows(i).Item("pricing") = "0" Then
                                        .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i).Item("pro1")
                                        .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i).Item("pro2")
                                        .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i).Item("pro3")
                                        .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i).Item("pro4")
                                        .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i).Item("pro5")
                                        .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i).Item("pro6")

                                    ElseIf data_set11.Tables(0).Rows(i).Item("pricing") = "1" Then
                                        ' Each price is trem35 * proN / 100 + trem35. For example,
                                        ' trem35 = 200 and pro1 = 15 give 200 * 15 / 100 + 200 =
                                        ' 230. Val turns trem35 into a Double, and the proN value
                                        ' is converted by late binding for the multiplication.
                                        .Rows(i).Cells(12).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro1") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(13).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro2") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(14).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro3") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(15).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro4") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(16).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro5") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(17).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro6") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                    End If
                                    ' trem35, trem36 and trem37 are copied in every pricing mode,
                                    ' so cell 18 shows the base amount the markup in cells 12 to
                                    ' 17 was worked from.
                                    .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i).Item("trem35")
                                    .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i).Item("trem36")
                                    .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i).Item("trem37")

                                End With
                            Next
                            ' The rows are already copied into the grid, so the data set is
                            ' cleared of its tables and rows.
                            data_set11.Reset()

                            ' The label shows the number of matches, kk11 + 1.
                            Label31.Text = kk11 + 1
                        Else
                            Label31.Text = 0
                        End If

                    ElseIf RadioButton7.Checked = True Then

                        ' RadioButton7 runs a prefix search: the pattern is @itext + '%' with no
                        ' leading wildcard, so "ab" matches "ab12" but not "xab". Filter handling,
                        ' mchek groups, ordering and the row copying that follows are the same as
                        ' in the RadioButton6 branch.
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @itext + '%' or mchek = 4 and trem2 like @itext + '%' or mchek = 5 and trem2 like @itext + '%' or mchek = 6 and trem2 like @itext + '%' order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @itext + '%' and mprime = @filter or mchek = 4 and trem2 like @itext + '%' and mprime = @filter or mchek = 5 and trem2 like @itext + '%' and mprime = @filter or mchek = 6 and trem2 like @itext + '%' and mprime = @filter order by mfraction"
                        End If

                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@itext", itext)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@filter", item_filter4)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)

                        ' As above, -1 here means no match, and the label is set to 0 without
                        ' touching the grid.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then

                            DataGridView2.Rows.Add(kk11 + 1)
                            For i As Integer = 0 To kk11
                                With DataGridView2
                                    .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i).Item("mnumber")
                                    'mname
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("mname")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i).Item("trem1")
                                    End If
                                    .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i).Item("color")
                                    .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i).Item("from_in")
                                    .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i).Item("trem33")

                                    'trem25
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("unite1")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i).Item("trem25")
                                    End If
                                    .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i).Item("trem10")
                                    'unite2
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("unite2")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i).Item("trem28")
                                    End If
                                    .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i).Item("trem11")
                                    'unite3
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("unite3")

                                    ElseIf close_lan = "2" Then
                                        .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i).Item("trem29")
                                    End If
                                    .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i).Item("trem34")

                                    If data_set11.Tables(0).Rows(i).Item("pricing") = "0" Then
                                        .Rows(i).Cells(12).Value = data_set11.Tables(0).Rows(i).Item("pro1")
                                        .Rows(i).Cells(13).Value = data_set11.Tables(0).Rows(i).Item("pro2")
                                        .Rows(i).Cells(14).Value = data_set11.Tables(0).Rows(i).Item("pro3")
                                        .Rows(i).Cells(15).Value = data_set11.Tables(0).Rows(i).Item("pro4")
                                        .Rows(i).Cells(16).Value = data_set11.Tables(0).Rows(i).Item("pro5")
                                        .Rows(i).Cells(17).Value = data_set11.Tables(0).Rows(i).Item("pro6")

                                    ElseIf data_set11.Tables(0).Rows(i).Item("pricing") = "1" Then
                                        ' Same markup rule as the contains branch: with trem35 =
                                        ' 80 and pro2 = 25 the cell gets 80 * 25 / 100 + 80 = 100.
                                        .Rows(i).Cells(12).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro1") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(13).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro2") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(14).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro3") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(15).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro4") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(16).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro5") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))
                                        .Rows(i).Cells(17).Value = Val(data_set11.Tables(0).Rows(i).Item("trem35")) * data_set11.Tables(0).Rows(i).Item("pro6") / 100 + Val(data_set11.Tables(0).Rows(i).Item("trem35"))

                                    End If
                                    .Rows(i).Cells(18).Value = data_set11.Tables(0).Rows(i).Item("trem35")
                                    .Rows(i).Cells(19).Value = data_set11.Tables(0).Rows(i).Item("trem36")
                                    .Rows(i).Cells(20).Value = data_set11.Tables(0).Rows(i).Item("trem37")
                                End With
                            Next
                            data_set11.Reset()

                            Label31.Text = kk11 + 1
                        Else
                            Label31.Text = 0
                        End If

                    ElseIf RadioButton8.Checked = True Then
                        ' RadioButton8 passes the text to go_research and then reads ListBox7,
                        ' running one contains query per item instead of one query for itext. The
                        ' loop sees only what ListBox7 holds once go_research returns, and an
                        ' empty list adds no rows.
                        go_research(itext)
                        ' jj4 is a running grid row index across all items' queries. It starts at
                        ' -1 so the first row written is 0, and it is not reset between items, so
                        ' each item's matches land after the previous item's.
                        Dim jj4 As Integer = -1
                        For r As Integer = 0 To ListBox7.Items.Count - 1
                            ' Each item is read as a String and becomes @itext for its own query,
                            ' while ComboBox5's filter applies to every item alike.
                            Dim resch As String = ListBox7.Items(r)


                            If ComboBox5.Text.Trim = "" Then
                                strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @itext + '%' or mchek = 4 and trem2 like'%' + @itext + '%' or mchek = 5 and trem2 like'%' + @itext + '%' or mchek = 6 and trem2 like'%' + @itext + '%' order by mfraction"

                            Else

                                strsql11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 4 and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 5 and trem2 like'%' + @itext + '%' and mprime = @filter or mchek = 6 and trem2 like'%' + @itext + '%' and mprime = @filter order by mfraction"
                            End If

                            ' A new adapter and data set are built for each item, replacing the
                            ' previous ones in the shared fields.
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@itext", resch)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@filter", item_filter4)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                ' Rows.Add appends this item's matches after the rows already
                                ' added, which keeps jj4 in step. With 2 matches for the first
                                ' item and 3 for the second, rows 0 to 1 and then 2 to 4 are
                                ' filled. A record matched by more than one item is added once per
                                ' matching item.
                                DataGridView2.Rows.Add(kk11 + 1)
                                For i As Integer = 0 To kk11
                                    ' data_row11 holds the current result row, so the cell
                                    ' assignments below read from it.
                                    data_row11 = data_set11.Tables(0).Rows(i)
                                    jj4 = jj4 + 1
                                    With DataGridView2
                                        ' This branch addresses cells by column name. Column54
                                        ' takes mnumber, Column30 the name, Column31, Column34 and
                                        ' Column36 the units, and Column38 to Column42 plus
                                        ' Column45 the six prices.
                                        .Rows(jj4).Cells("Column54").Value = data_row11.Item("mnumber")
                                        If close_lan = "1" Or close_lan = "3" Then
                                            .Rows(jj4).Cells("Column30").Value = data_row11.Item("mname")

                                        ElseIf close_lan = "2" Then
                                            .Rows(jj4).Cells("Column30").Value = data_row11.Item("trem1")
                                        End If
                                        .Rows(jj4).Cells("Column50").Value = data_row11.Item("color")

                                        .Rows(jj4).Cells("Column51").Value = data_row11.Item("from_in")
                                        .Rows(jj4).Cells("Column52").Value = data_row11.Item("trem33")

                                        If close_lan = "1" Or close_lan = "3" Then
                                            .Rows(jj4).Cells("Column31").Value = data_row11.Item("unite1")

                                        ElseIf close_lan = "2" Then
                                            .Rows(jj4).Cells("Column31").Value = data_row11.Item("trem25")
                                        End If

                                        .Rows(jj4).Cells("Column33").Value = data_row11.Item("trem10")
                                        If close_lan = "1" Or close_lan = "3" Then
                                            .Rows(jj4).Cells("Column34").Value = data_row11.Item("unite2")

                                        ElseIf close_lan = "2" Then
                                            .Rows(jj4).Cells("Column34").Value = data_row11.Item("trem28")
                                        End If
                                        .Rows(jj4).Cells("Column35").Value = data_row11.Item("trem11")
                                        If close_lan = "1" Or close_lan = "3" Then
                                            .Rows(jj4).Cells("Column36").Value = data_row11.Item("unite3")

                                        ElseIf close_lan = "2" Then
                                            .Rows(jj4).Cells("Column36").Value = data_row11.Item("trem29")
                                        End If

                                        .Rows(jj4).Cells("Column37").Value = data_row11.Item("trem34")
                                        ' The pricing test reads the same row as data_row11. Here
                                        ' both trem35 and each proN pass through Val before the
                                        ' markup formula.
                                        If data_set11.Tables(0).Rows(i).Item("pricing") = "0" Then
                                            .Rows(jj4).Cells("Column38").Value = data_row11.Item("pro1")
                                            .Rows(jj4).Cells("Column39").Value = data_row11.Item("pro2")
                                            .Rows(jj4).Cells("Column40").Value = data_row11.Item("pro3")
                                            .Rows(jj4).Cells("Column41").Value = data_row11.Item("pro4")
                                            .Rows(jj4).Cells("Column42").Value = data_row11.Item("pro5")
                                            .Rows(jj4).Cells("Column45").Value = data_row11.Item("pro6")


                                        ElseIf data_set11.Tables(0).Rows(i).Item("pricing") = "1" Then
                                            .Rows(jj4).Cells("Column38").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro1")) / 100 + Val(data_row11.Item("trem35"))
                                            .Rows(jj4).Cells("Column39").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro2")) / 100 + Val(data_row11.Item("trem35"))
                                            .Rows(jj4).Cells("Column40").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro3")) / 100 + Val(data_row11.Item("trem35"))
                                            .Rows(jj4).Cells("Column41").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro4")) / 100 + Val(data_row11.Item("trem35"))
                                            .Rows(jj4).Cells("Column42").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro5")) / 100 + Val(data_row11.Item("trem35"))
                                            .Rows(jj4).Cells("Column45").Value = Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro6")) / 100 + Val(data_row11.Item("trem35"))
                                        End If
                                        .Rows(jj4).Cells("Column46").Value = data_row11.Item("trem35")
                                        .Rows(jj4).Cells("Column47").Value = data_row11.Item("trem36")
                                        .Rows(jj4).Cells("Column48").Value = data_row11.Item("trem37")


                                    End With

                                Next

                            End If

                        Next
                        ' jj4 + 1 is the total number of rows written across all items; with an
                        ' empty ListBox7 or no matches it stays -1 and the label shows 0. This
                        ' branch does not call Reset, so data_set11 still holds the last query's
                        ' result.
                        Label31.Text = jj4 + 1

                    End If

                    ' Visibility is set after whichever branch ran, including when no radio button
                    ' is checked and the grid stays empty. Each flag from bas291 to bas309
                    ' controls one column: "1" shows it and any other value hides it. Column54 has
                    ' no flag here and keeps its current visibility.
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
                    ' bas293 and bas294 govern Column51 and Column52, the columns filled from
                    ' from_in and trem33 in the RadioButton8 branch.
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

                    ' bas295, bas297 and bas299 govern the three unit columns, whose content
                    ' depends on close_lan.
                    If bas295 = "1" Then
                        Column31.Visible = True
                    Else
                        Column31.Visible = False
                    End If

                    ' bas296 and bas298 govern Column33 and Column35, filled from trem10 and
                    ' trem11.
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

                    ' bas301 to bas306 govern the six price columns, Column38 to Column42 and
                    ' Column45, which hold the values from pro1 to pro6 or the marked-up amounts.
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

                    ' bas307 to bas309 govern Column46 to Column48, which hold trem35, trem36 and
                    ' trem37.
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

                    ' Both helpers run only after the rows are filled and column visibility is
                    ' set, so they act on the final grid contents. They are called even when the
                    ' search found nothing.
                    Coloring_rows_DataGridView1(DataGridView2)
                    AutoNumberDataGridRows(DataGridView2)


                    ' Focus goes back to TextBox10 with the caret at the end and nothing selected,
                    ' so the next keystroke extends the search text instead of replacing it.
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = "0"
                End If


            End If
        Catch ex As Exception
            ' Any exception from a query or a late-bound cell conversion lands here, and its
            ' message is shown in a warning box. Rows already written stay in the grid. Label31 is
            ' set only after a branch's loop finishes, so after a failure it keeps its earlier
            ' value.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2131")
        End Try
    End Sub
End Class
