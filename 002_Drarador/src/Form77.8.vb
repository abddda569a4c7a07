' When Process4 exits while Panel3 is showing, the handler searches treetable1 for rows whose
' trem2 matches the text in TextBox10 and lists them in DataGridView4. RadioButton6 selects a
' contains match, RadioButton7 a starts-with match, and RadioButton8 calls go_research with the
' text and then runs a contains match for each entry of ListBox7, appending each entry's rows
' after the previous ones. When ComboBox5 is not blank, every query is narrowed to rows whose
' mprime equals its trimmed text. Each query goes through the shared data_adapter11 into
' data_set11, and its rows are copied cell by cell into the grid, with close_lan choosing which
' source columns feed the name and unit cells; Label35 then shows the row count. Afterwards the
' bas491 to bas509 flags set which grid columns are visible, the grid is passed to
' coloring_rows_DataGridView and AutoNumberDataGridRows, and focus returns to the search box.
Imports System.Data.SqlClient

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results grid for the search. It is cleared and refilled on each search that passes the
    ''' length check, and cells 1 to 20 of each row are written from query columns.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents Column53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Search text. It is trimmed before use and must keep at least two characters for a search to
    ''' run.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the number of grid rows written by the last completed search.
    ''' </summary>
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' Optional mprime filter. Blank text leaves the queries without an mprime condition.
    ''' </summary>
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' When checked, trem2 may contain the search text anywhere, rather than only at its start as
    ''' in the RadioButton7 mode.
    ''' </summary>
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The whole search runs on each exit of Process4. When Panel3 is hidden nothing runs, and the
    ''' grid keeps its previous contents.
    ''' </summary>
    Private Sub Process4_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process4.Exited


        ' Any exception from the query or the grid fill goes to the Catch below. Rows already
        ' added to DataGridView4 before the failure stay in the grid.
        Try
            If Panel3.Visible = True Then
                Dim rk As Integer
                Dim pfetch, serch As String
                Dim mPrime As String
                ' Trimmed, so spaces around the text typed in the combo box do not reach the
                ' mprime comparison.
                mPrime = ComboBox5.Text.Trim
                serch = TextBox10.Text.Trim
                ' And binds tighter than Or, and the Integer length is compared with "1" as a
                ' number. So this returns whenever the trimmed text has 0 or 1 characters: "a"
                ' returns and "ab" searches. An empty term is already caught by the length test,
                ' whatever ComboBox5 holds.
                If serch = "" And ComboBox5.Text = "" Or serch.Length <= "1" Then
                    Return
                End If
                ' Cleared only after the length check, so a term that is too short leaves the
                ' previous results showing.
                DataGridView4.Rows.Clear()
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' AND binds tighter than OR, so the WHERE clause is four alternatives, one
                        ' for each mchek value 1, 4, 5 and 6, and each one requires trem2 to
                        ' contain the text. With serch "ab" the pattern becomes '%ab%'. Results
                        ' come back ordered by mfraction.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @serch + '%' or mchek = 4 and trem2 like'%' + @serch + '%' or mchek = 5 and trem2 like'%' + @serch + '%' or mchek = 6 and trem2 like'%' + @serch + '%' order by mfraction"
                    Else
                        ' The mprime = @mprime condition is repeated inside each of the four
                        ' alternatives. This way the filter applies to every mchek value, not only
                        ' to the last OR branch.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @serch + '%' and mprime = @mprime or mchek = 4 and trem2 like'%' + @serch + '%' and mprime = @mprime or mchek = 5 and trem2 like'%' + @serch + '%' and mprime = @mprime or mchek = 6 and trem2 like'%' + @serch + '%' and mprime = @mprime order by mfraction"
                    End If
                    ' This constructor builds its own connection from CSUD. Fill opens that
                    ' connection for the query and closes it again, so no connection stays open
                    ' between searches.
                    data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@serch", serch)
                    ' @mprime is added in both cases. When the unfiltered query text is used, the
                    ' parameter is simply not referenced.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mprime", mPrime)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 holds the index of the last result row, so -1 means no match and the
                    ' Else branch sets the count to 0.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' The grid was just cleared, so the added rows take indexes 0 to kk11 and
                        ' rk can address them directly.
                        DataGridView4.Rows.Add(kk11 + 1)
                        For rk = 0 To kk11
                            With DataGridView4
                                ' Values are copied as the raw objects from the DataRow, so a
                                ' database null reaches the cell as DBNull.
                                .Rows(rk).Cells(1).Value = data_set11.Tables(0).Rows(rk).Item("mnumber")
                                ' close_lan chooses between two sets of source columns. "1" or "3"
                                ' uses mname and unite1 to unite3, while "2" uses trem1, trem25,
                                ' trem28 and trem29. For any other value, cells 2, 6, 8 and 10
                                ' stay empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("trem1")
                                End If
                                ' Cells 3, 4, 5, 7, 9 and 11 to 20 come from the same source
                                ' columns whatever close_lan holds.
                                .Rows(rk).Cells(3).Value = data_set11.Tables(0).Rows(rk).Item("color")
                                .Rows(rk).Cells(4).Value = data_set11.Tables(0).Rows(rk).Item("from_in")
                                .Rows(rk).Cells(5).Value = data_set11.Tables(0).Rows(rk).Item("trem33")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("trem25")
                                End If
                                .Rows(rk).Cells(7).Value = data_set11.Tables(0).Rows(rk).Item("trem10")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("trem28")
                                End If
                                .Rows(rk).Cells(9).Value = data_set11.Tables(0).Rows(rk).Item("trem11")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("trem29")
                                End If
                                .Rows(rk).Cells(11).Value = data_set11.Tables(0).Rows(rk).Item("trem34")
                                .Rows(rk).Cells(12).Value = data_set11.Tables(0).Rows(rk).Item("pro1")
                                .Rows(rk).Cells(13).Value = data_set11.Tables(0).Rows(rk).Item("pro2")
                                .Rows(rk).Cells(14).Value = data_set11.Tables(0).Rows(rk).Item("pro3")
                                .Rows(rk).Cells(15).Value = data_set11.Tables(0).Rows(rk).Item("pro4")
                                .Rows(rk).Cells(16).Value = data_set11.Tables(0).Rows(rk).Item("pro5")
                                .Rows(rk).Cells(17).Value = data_set11.Tables(0).Rows(rk).Item("pro6")
                                .Rows(rk).Cells(18).Value = data_set11.Tables(0).Rows(rk).Item("trem35")
                                .Rows(rk).Cells(19).Value = data_set11.Tables(0).Rows(rk).Item("trem36")
                                .Rows(rk).Cells(20).Value = data_set11.Tables(0).Rows(rk).Item("trem37")
                            End With
                        Next
                        ' Reset empties data_set11 once its rows are in the grid. The next query
                        ' builds a new DataSet anyway.
                        data_set11.Reset()
                        ' Shows the number of rows written, kk11 + 1; for example, three matches
                        ' give kk11 = 2 and a count of 3.
                        Label35.Text = kk11 + 1
                    Else
                        Label35.Text = 0
                    End If
                ElseIf RadioButton7.Checked = True Then
                    ' Starts-with mode: the pattern is @serch + '%', so "ab" matches "abc" but not
                    ' "cab". Apart from this pattern, the query, fill and copy steps match the
                    ' contains branch above.
                    If ComboBox5.Text.Trim = "" Then
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like @serch + '%' or mchek = 4 and trem2 like @serch + '%' or mchek = 5 and trem2 like @serch + '%' or mchek = 6 and trem2 like @serch + '%' order by mfraction"
                    Else
                        ' As in the contains branch, the mprime filter is repeated in each of the
                        ' four mchek alternatives.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like @serch + '%' and mprime = @mprime or mchek = 4 and trem2 like @serch + '%' and mprime = @mprime or mchek = 5 and trem2 like @serch + '%' and mprime = @mprime or mchek = 6 and trem2 like @serch + '%' and mprime = @mprime order by mfraction"
                    End If
                    data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@serch", serch)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mprime", mPrime)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' An empty result again leaves kk11 at -1, and the Else branch shows 0.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView4.Rows.Add(kk11 + 1)
                        For rk = 0 To kk11
                            With DataGridView4
                                .Rows(rk).Cells(1).Value = data_set11.Tables(0).Rows(rk).Item("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("trem1")
                                End If
                                .Rows(rk).Cells(3).Value = data_set11.Tables(0).Rows(rk).Item("color")
                                .Rows(rk).Cells(4).Value = data_set11.Tables(0).Rows(rk).Item("from_in")
                                .Rows(rk).Cells(5).Value = data_set11.Tables(0).Rows(rk).Item("trem33")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("trem25")
                                End If
                                .Rows(rk).Cells(7).Value = data_set11.Tables(0).Rows(rk).Item("trem10")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("trem28")
                                End If
                                .Rows(rk).Cells(9).Value = data_set11.Tables(0).Rows(rk).Item("trem11")

                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(rk).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(rk).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("trem29")
                                End If
                                .Rows(rk).Cells(11).Value = data_set11.Tables(0).Rows(rk).Item("trem34")
                                .Rows(rk).Cells(12).Value = data_set11.Tables(0).Rows(rk).Item("pro1")
                                .Rows(rk).Cells(13).Value = data_set11.Tables(0).Rows(rk).Item("pro2")
                                .Rows(rk).Cells(14).Value = data_set11.Tables(0).Rows(rk).Item("pro3")
                                .Rows(rk).Cells(15).Value = data_set11.Tables(0).Rows(rk).Item("pro4")
                                .Rows(rk).Cells(16).Value = data_set11.Tables(0).Rows(rk).Item("pro5")
                                .Rows(rk).Cells(17).Value = data_set11.Tables(0).Rows(rk).Item("pro6")
                                .Rows(rk).Cells(18).Value = data_set11.Tables(0).Rows(rk).Item("trem35")
                                .Rows(rk).Cells(19).Value = data_set11.Tables(0).Rows(rk).Item("trem36")
                                .Rows(rk).Cells(20).Value = data_set11.Tables(0).Rows(rk).Item("trem37")
                            End With
                        Next
                        data_set11.Reset()
                        Label35.Text = kk11 + 1
                    Else
                        Label35.Text = 0
                    End If
                ElseIf RadioButton8.Checked = True Then
                    ' go_research receives the raw search text. The loop below then runs one
                    ' contains query for each entry of ListBox7 and uses that entry in place of
                    ' serch.
                    go_research(serch)
                    Dim rk2, nn As Integer
                    ' nn is the index of the last grid row written so far across all entries.
                    ' Starting at -1 makes the first written row 0.
                    nn = -1
                    ' If ListBox7 is empty, no query runs and the count shown is 0.
                    For rk2 = 0 To ListBox7.Items.Count - 1
                        pfetch = ListBox7.Items(rk2)
                        If ComboBox5.Text.Trim = "" Then
                            ' This is the same contains pattern as the RadioButton6 branch, with
                            ' @pfetch in place of @serch.
                            strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @pfetch + '%' or mchek = 4 and trem2 like'%' + @pfetch + '%' or mchek = 5 and trem2 like'%' + @pfetch + '%' or mchek = 6 and trem2 like'%' + @pfetch + '%' order by mfraction"
                        Else
                            strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like'%' + @pfetch + '%' and mprime = @mprime or mchek = 4 and trem2 like'%' + @pfetch + '%' and mprime = @mprime or mchek = 5 and trem2 like'%' + @pfetch + '%' and mprime = @mprime or mchek = 6 and trem2 like'%' + @pfetch + '%' and mprime = @mprime order by mfraction"
                        End If
                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                        ' The parameter is added to a fresh adapter for each entry, so values from
                        ' earlier entries are not carried over.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@pfetch", pfetch)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mprime", mPrime)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        ' An entry with no matches leaves kk11 at -1 and adds no rows, so nn does
                        ' not move.
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            ' Rows.Add appends this term's count of blank rows after the rows
                            ' already in the grid. The loop below writes at the running row
                            ' index nn, so each term fills its own appended rows.
                            DataGridView4.Rows.Add(kk11 + 1)
                            For rk = 0 To kk11
                                With DataGridView4
                                    ' nn advances before each write, so the results of successive
                                    ' entries sit back to back. If the first entry returns 3 rows
                                    ' (0 to 2) and the second returns 2, the second fills rows 3
                                    ' and 4.
                                    nn = nn + 1
                                    .Rows(nn).Cells(1).Value = data_set11.Tables(0).Rows(rk).Item("mnumber")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(nn).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("mname")
                                    ElseIf close_lan = "2" Then
                                        .Rows(nn).Cells(2).Value = data_set11.Tables(0).Rows(rk).Item("trem1")
                                    End If
                                    .Rows(nn).Cells(3).Value = data_set11.Tables(0).Rows(rk).Item("color")
                                    .Rows(nn).Cells(4).Value = data_set11.Tables(0).Rows(rk).Item("from_in")
                                    .Rows(nn).Cells(5).Value = data_set11.Tables(0).Rows(rk).Item("trem33")

                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(nn).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("unite1")
                                    ElseIf close_lan = "2" Then
                                        .Rows(nn).Cells(6).Value = data_set11.Tables(0).Rows(rk).Item("trem25")
                                    End If
                                    .Rows(nn).Cells(7).Value = data_set11.Tables(0).Rows(rk).Item("trem10")

                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(nn).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("unite2")
                                    ElseIf close_lan = "2" Then
                                        .Rows(nn).Cells(8).Value = data_set11.Tables(0).Rows(rk).Item("trem28")
                                    End If
                                    .Rows(nn).Cells(9).Value = data_set11.Tables(0).Rows(rk).Item("trem11")

                                    If close_lan = "1" Or close_lan = "3" Then
                                        .Rows(nn).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("unite3")
                                    ElseIf close_lan = "2" Then
                                        .Rows(nn).Cells(10).Value = data_set11.Tables(0).Rows(rk).Item("trem29")
                                    End If
                                    .Rows(nn).Cells(11).Value = data_set11.Tables(0).Rows(rk).Item("trem34")
                                    .Rows(nn).Cells(12).Value = data_set11.Tables(0).Rows(rk).Item("pro1")
                                    .Rows(nn).Cells(13).Value = data_set11.Tables(0).Rows(rk).Item("pro2")
                                    .Rows(nn).Cells(14).Value = data_set11.Tables(0).Rows(rk).Item("pro3")
                                    .Rows(nn).Cells(15).Value = data_set11.Tables(0).Rows(rk).Item("pro4")
                                    .Rows(nn).Cells(16).Value = data_set11.Tables(0).Rows(rk).Item("pro5")
                                    .Rows(nn).Cells(17).Value = data_set11.Tables(0).Rows(rk).Item("pro6")
                                    .Rows(nn).Cells(18).Value = data_set11.Tables(0).Rows(rk).Item("trem35")
                                    .Rows(nn).Cells(19).Value = data_set11.Tables(0).Rows(rk).Item("trem36")
                                    .Rows(nn).Cells(20).Value = data_set11.Tables(0).Rows(rk).Item("trem37")
                                End With
                            Next
                            data_set11.Reset()
                        End If
                    Next
                    ' This is the total of rows written over all entries. Each entry's rows are
                    ' appended without a check for repeats, so a record matched by two entries
                    ' appears and counts twice.
                    Label35.Text = nn + 1
                End If
                ' Each flag from bas491 to bas509 shows its column only when it equals "1", and
                ' any other value hides it. Column53 and Column54 are not changed here.
                If bas491 = "1" Then
                    Column30.Visible = True
                Else
                    Column30.Visible = False
                End If
                If bas492 = "1" Then
                    Column50.Visible = True
                Else
                    Column50.Visible = False
                End If
                If bas493 = "1" Then
                    Column51.Visible = True
                Else
                    Column51.Visible = False
                End If
                If bas494 = "1" Then
                    Column52.Visible = True
                Else
                    Column52.Visible = False
                End If
                If bas495 = "1" Then
                    Column31.Visible = True
                Else
                    Column31.Visible = False
                End If
                If bas496 = "1" Then
                    Column33.Visible = True
                Else
                    Column33.Visible = False
                End If
                If bas497 = "1" Then
                    Column34.Visible = True
                Else
                    Column34.Visible = False
                End If
                If bas498 = "1" Then
                    Column35.Visible = True
                Else
                    Column35.Visible = False
                End If
                If bas499 = "1" Then
                    Column36.Visible = True
                Else
                    Column36.Visible = False
                End If
                If bas500 = "1" Then
                    Column37.Visible = True
                Else
                    Column37.Visible = False
                End If
                If bas501 = "1" Then
                    Column38.Visible = True
                Else
                    Column38.Visible = False
                End If
                If bas502 = "1" Then
                    Column39.Visible = True
                Else
                    Column39.Visible = False
                End If
                If bas503 = "1" Then
                    Column40.Visible = True
                Else
                    Column40.Visible = False
                End If
                If bas504 = "1" Then
                    Column41.Visible = True
                Else
                    Column41.Visible = False
                End If
                If bas505 = "1" Then
                    Column42.Visible = True
                Else
                    Column42.Visible = False
                End If
                If bas506 = "1" Then
                    Column45.Visible = True
                Else
                    Column45.Visible = False
                End If
                If bas507 = "1" Then
                    Column46.Visible = True
                Else
                    Column46.Visible = False
                End If
                If bas508 = "1" Then
                    Column47.Visible = True
                Else
                    Column47.Visible = False
                End If
                If bas509 = "1" Then
                    Column48.Visible = True
                Else
                    Column48.Visible = False
                End If

                ' These calls run after the rows and column visibility are set, so they receive
                ' the final grid.
                coloring_rows_DataGridView(Me.DataGridView4)
                AutoNumberDataGridRows(Me.DataGridView4)
                ' Focus returns to the search box with the caret after the last character and
                ' nothing selected. Typing then extends the current term instead of replacing it.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
            ' Only the exception message is shown, under a fixed caption. Every step after the one
            ' that failed is skipped, including the count, the column visibility and the focus
            ' reset.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try

    End Sub
End Class
