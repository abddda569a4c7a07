' Loads rows of treetable1 whose mchek is 1, 4, 5 or 6 into DataGridView2 when Process4 exits,
' provided Panel3 is showing. The text in TextBox10 is matched against trem2 in one of three modes
' chosen by radio button: anywhere in the value, at its start, or once for each entry of ListBox7
' after go_research runs. A non-blank ComboBox5 further requires mprime to equal its trimmed text.
' close_lan decides which columns feed the name and unit cells, and the bas356 to bas374 flags
' then decide which grid columns are visible. The shared fields strsql11, data_adapter11,
' data_set11, kk11 and data_row11 are overwritten on every search.
Imports System.Data.SqlClient
Imports System.Object
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Schedule.Model
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports JbsaPrintDataGridView
Imports Microsoft.Reporting.WinForms

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole search runs only while Panel3 is visible; otherwise the handler does nothing.
    ''' Everything sits in one Try, so a database or grid failure stops the refresh partway and ends
    ''' at the message box below instead of being raised.
    ''' </summary>
    Private Sub Process4_Exited(sender As Object, e As EventArgs) Handles Process4.Exited
        Try
            If Panel3.Visible Then
                ' qr is trimmed, but the guard below tests the untrimmed combo text. A combo
                ' holding only spaces therefore passes the guard, and then reaches the queries
                ' without mprime, because those are chosen by testing the trimmed text.
                Dim qr As String = ComboBox5.Text.Trim
                Dim text As String = TextBox10.Text.Trim
                ' The search is skipped only when both the text and the combo are empty. With
                ' empty text and a combo value, the patterns become '%%' or '%'. These match every
                ' row with a non-null trem2, so the whole mprime group is loaded.
                If text = "" And ComboBox5.Text = "" Then Exit Sub
                ' The grid is emptied before any mode runs, so the row indexes written below start
                ' at 0.
                DataGridView2.Rows.Clear()
                Dim trr As String
                If RadioButton9.Checked Then
                    If ComboBox5.Text.Trim = "" Then
                        ' AND binds tighter than OR, so each line is its own group: rows with
                        ' mchek 1, 4, 5 or 6 whose trem2 contains @txt. The wildcards are joined
                        ' on the server, so the typed text arrives as a parameter value, but a
                        ' typed % or _ still acts as a LIKE wildcard.
                        strsql11 = "select * from treetable1 where mchek = 1 and trem2 like '%' + @txt + '%' " &
                             "or mchek = 4 and trem2 like '%' + @txt + '%' " &
                             "or mchek = 5 and trem2 like '%' + @txt + '%' " &
                             "or mchek = 6 and trem2 like '%' + @txt + '%' " &
                             "order by mfraction"
                    Else
                        ' The mprime test is repeated inside every OR group, so it limits all four
                        ' mchek groups, not only the last one.
                        strsql11 = "select * from treetable1 where mchek = 1 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                             "or mchek = 4 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                             "or mchek = 5 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                             "or mchek = 6 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                             "order by mfraction"

                    End If

                    ' A new adapter and data set replace the shared ones on each search. @qr is
                    ' always added, even when the chosen query does not use it.
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@txt", text)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@qr", qr)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the last row index, not the count: 3 rows give 2 and no rows give
                    ' -1. That is why the test is >= 0 and the label shows kk11 + 1.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' All rows are added at once and then written by position. Cells 1 to 20
                        ' must stay in this order in the designer, or values land in the wrong
                        ' columns. Cell 0 is not written here.
                        DataGridView2.Rows.Add(kk11 + 1)
                        For k211 As Integer = 0 To kk11
                            With DataGridView2
                                .Rows(k211).Cells(1).Value = data_set11.Tables(0).Rows(k211).Item("mnumber")
                                ' close_lan picks the source fields. 1 or 3 use mname and unite1
                                ' to unite3; 2 uses trem1, trem25, trem28 and trem29. Any other
                                ' value leaves cells 2, 6, 8 and 10 empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k211).Cells(2).Value = data_set11.Tables(0).Rows(k211).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(k211).Cells(2).Value = data_set11.Tables(0).Rows(k211).Item("trem1")
                                End If
                                .Rows(k211).Cells(3).Value = data_set11.Tables(0).Rows(k211).Item("color")
                                .Rows(k211).Cells(4).Value = data_set11.Tables(0).Rows(k211).Item("from_in")
                                .Rows(k211).Cells(5).Value = data_set11.Tables(0).Rows(k211).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k211).Cells(6).Value = data_set11.Tables(0).Rows(k211).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(k211).Cells(6).Value = data_set11.Tables(0).Rows(k211).Item("trem25")
                                End If
                                .Rows(k211).Cells(7).Value = data_set11.Tables(0).Rows(k211).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k211).Cells(8).Value = data_set11.Tables(0).Rows(k211).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(k211).Cells(8).Value = data_set11.Tables(0).Rows(k211).Item("trem28")
                                End If
                                .Rows(k211).Cells(9).Value = data_set11.Tables(0).Rows(k211).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k211).Cells(10).Value = data_set11.Tables(0).Rows(k211).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(k211).Cells(10).Value = data_set11.Tables(0).Rows(k211).Item("trem29")
                                End If
                                .Rows(k211).Cells(11).Value = data_set11.Tables(0).Rows(k211).Item("trem34")
                                ' In this mode the six price cells take pro1 to pro6 as stored and
                                ' the pricing column is not read, unlike in the list mode below.
                                .Rows(k211).Cells(12).Value = data_set11.Tables(0).Rows(k211).Item("pro1")
                                .Rows(k211).Cells(13).Value = data_set11.Tables(0).Rows(k211).Item("pro2")
                                .Rows(k211).Cells(14).Value = data_set11.Tables(0).Rows(k211).Item("pro3")
                                .Rows(k211).Cells(15).Value = data_set11.Tables(0).Rows(k211).Item("pro4")
                                .Rows(k211).Cells(16).Value = data_set11.Tables(0).Rows(k211).Item("pro5")
                                .Rows(k211).Cells(17).Value = data_set11.Tables(0).Rows(k211).Item("pro6")
                                .Rows(k211).Cells(18).Value = data_set11.Tables(0).Rows(k211).Item("trem35")
                                .Rows(k211).Cells(19).Value = data_set11.Tables(0).Rows(k211).Item("trem36")
                                .Rows(k211).Cells(20).Value = data_set11.Tables(0).Rows(k211).Item("trem37")
                            End With
                        Next
                        ' Reset clears the data set's tables. The grid keeps its values because
                        ' they were copied into cells, not bound.
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton7.Checked Then
                    ' Prefix mode: the pattern has no leading %, so trem2 must start with the
                    ' text. For example, 'ab' matches 'abc' but not 'cab'. The mchek and mprime
                    ' grouping is the same as in the substring queries.
                    If ComboBox5.Text.Trim = "" Then
                        strsql11 = "select * from treetable1 where mchek = 1 and trem2 like @txt + '%' " &
                                 "or mchek = 4 and trem2 like @txt + '%' " &
                                 "or mchek = 5 and trem2 like @txt + '%' " &
                                 "or mchek = 6 and trem2 like @txt + '%' " &
                                 "order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = 1 and trem2 like @txt + '%' and mprime = @qr " &
                                 "or mchek = 4 and trem2 like @txt + '%' and mprime = @qr " &
                                 "or mchek = 5 and trem2 like @txt + '%' and mprime = @qr " &
                                 "or mchek = 6 and trem2 like @txt + '%' and mprime = @qr " &
                                 "order by mfraction"
                    End If
                    ' Adapter, parameters and fill follow the substring branch exactly; only the
                    ' pattern in strsql11 differs.
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@txt", text)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@qr", qr)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' This fill is the same position-based copy as in the substring branch, so
                        ' the same designer column order is needed here.
                        DataGridView2.Rows.Add(kk11 + 1)
                        For k321 As Integer = 0 To kk11
                            With DataGridView2
                                .Rows(k321).Cells(1).Value = data_set11.Tables(0).Rows(k321).Item("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k321).Cells(2).Value = data_set11.Tables(0).Rows(k321).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(k321).Cells(2).Value = data_set11.Tables(0).Rows(k321).Item("trem1")
                                End If
                                .Rows(k321).Cells(3).Value = data_set11.Tables(0).Rows(k321).Item("color")
                                .Rows(k321).Cells(4).Value = data_set11.Tables(0).Rows(k321).Item("from_in")
                                .Rows(k321).Cells(5).Value = data_set11.Tables(0).Rows(k321).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k321).Cells(6).Value = data_set11.Tables(0).Rows(k321).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(k321).Cells(6).Value = data_set11.Tables(0).Rows(k321).Item("trem25")
                                End If
                                .Rows(k321).Cells(7).Value = data_set11.Tables(0).Rows(k321).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k321).Cells(8).Value = data_set11.Tables(0).Rows(k321).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(k321).Cells(8).Value = data_set11.Tables(0).Rows(k321).Item("trem28")
                                End If
                                .Rows(k321).Cells(9).Value = data_set11.Tables(0).Rows(k321).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(k321).Cells(10).Value = data_set11.Tables(0).Rows(k321).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(k321).Cells(10).Value = data_set11.Tables(0).Rows(k321).Item("trem29")
                                End If
                                .Rows(k321).Cells(11).Value = data_set11.Tables(0).Rows(k321).Item("trem34")
                                .Rows(k321).Cells(12).Value = data_set11.Tables(0).Rows(k321).Item("pro1")
                                .Rows(k321).Cells(13).Value = data_set11.Tables(0).Rows(k321).Item("pro2")
                                .Rows(k321).Cells(14).Value = data_set11.Tables(0).Rows(k321).Item("pro3")
                                .Rows(k321).Cells(15).Value = data_set11.Tables(0).Rows(k321).Item("pro4")
                                .Rows(k321).Cells(16).Value = data_set11.Tables(0).Rows(k321).Item("pro5")
                                .Rows(k321).Cells(17).Value = data_set11.Tables(0).Rows(k321).Item("pro6")
                                .Rows(k321).Cells(18).Value = data_set11.Tables(0).Rows(k321).Item("trem35")
                                .Rows(k321).Cells(19).Value = data_set11.Tables(0).Rows(k321).Item("trem36")
                                .Rows(k321).Cells(20).Value = data_set11.Tables(0).Rows(k321).Item("trem37")
                            End With
                        Next
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton8.Checked Then
                    ' List mode: go_research is called with the typed text, then each ListBox7
                    ' entry is searched on its own with the substring query. The entry, not the
                    ' typed text, is bound to @txt.
                    go_research(text)
                    ' jk is the grid row index across all entries. Each Rows.Add appends after the
                    ' rows added for earlier entries, so jk keeps counting instead of restarting
                    ' at 0. For example, 2 matches for the first entry and 3 for the second fill
                    ' rows 0 to 4. A row matching several entries is added once per entry.
                    Dim jk As Integer = -1
                    For k15 As Integer = 0 To ListBox7.Items.Count - 1
                        trr = ListBox7.Items.Item(k15)
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @txt + '%' " &
                                  "or mchek = 4 and trem2 like '%' + @txt + '%' " &
                                  "or mchek = 5 and trem2 like '%' + @txt + '%' " &
                                  "or mchek = 6 and trem2 like '%' + @txt + '%' " &
                                  "order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @txt + '%' and mprime = @qr " &
                                  "or mchek = 4 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                                  "or mchek = 5 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                                  "or mchek = 6 and trem2 like '%' + @txt + '%' and mprime = @qr " &
                                  "order by mfraction"
                        End If
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@txt", trr)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@qr", qr)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            DataGridView2.Rows.Add(kk11 + 1)
                            ' The string "0" converts to the integer start value 0.
                            For k42 As Integer = "0" To kk11
                                data_row11 = data_set11.Tables(0).Rows(k42)
                                jk = jk + 1
                                ' This mode writes by column name, not by position. The names
                                ' receive the same fields as positions 1 to 20 in the other modes,
                                ' Column54 as 1 and Column30 as 2 up to Column48 as 20. Renaming a
                                ' column breaks this branch, while reordering columns breaks the
                                ' other two.
                                DataGridView2.Rows(jk).Cells("Column54").Value = data_row11.Item("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(jk).Cells("Column30").Value = data_row11.Item("mname")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(jk).Cells("Column30").Value = data_row11.Item("trem1")
                                End If
                                DataGridView2.Rows(jk).Cells("Column50").Value = data_row11.Item("color")
                                DataGridView2.Rows(jk).Cells("Column51").Value = data_row11.Item("from_in")
                                DataGridView2.Rows(jk).Cells("Column52").Value = data_row11.Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(jk).Cells("Column31").Value = data_row11.Item("unite1")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(jk).Cells("Column31").Value = data_row11.Item("trem25")
                                End If
                                DataGridView2.Rows(jk).Cells("Column33").Value = data_row11.Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(jk).Cells("Column34").Value = data_row11.Item("unite2")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(jk).Cells("Column34").Value = data_row11.Item("trem28")
                                End If
                                DataGridView2.Rows(jk).Cells("Column35").Value = data_row11.Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(jk).Cells("Column36").Value = data_row11.Item("unite3")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(jk).Cells("Column36").Value = data_row11.Item("trem29")
                                End If
                                DataGridView2.Rows(jk).Cells("Column37").Value = data_row11.Item("trem34")
                                ' pricing decides how the six price cells are filled. "0" copies
                                ' pro1 to pro6 as stored. "1" treats trem35 as a base and each
                                ' proN as a percentage added to it. Any other value leaves these
                                ' six cells empty.
                                If data_set11.Tables(0).Rows(k42).Item("pricing") = "0" Then
                                    DataGridView2.Rows(jk).Cells("Column38").Value = data_row11.Item("pro1")
                                    DataGridView2.Rows(jk).Cells("Column39").Value = data_row11.Item("pro2")
                                    DataGridView2.Rows(jk).Cells("Column40").Value = data_row11.Item("pro3")
                                    DataGridView2.Rows(jk).Cells("Column41").Value = data_row11.Item("pro4")
                                    DataGridView2.Rows(jk).Cells("Column42").Value = data_row11.Item("pro5")
                                    DataGridView2.Rows(jk).Cells("Column45").Value = data_row11.Item("pro6")
                                ElseIf data_set11.Tables(0).Rows(k42).Item("pricing") = "1" Then
                                    ' Base plus percentage: with trem35 = 200 and pro1 = 15, the
                                    ' cell gets 200 * 15 / 100 + 200 = 230. Val reads only the
                                    ' leading number of each value, so text that does not start
                                    ' with a digit counts as 0.
                                    DataGridView2.Rows(jk).Cells("Column38").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro1")) / 100 + Val(data_row11.Item("trem35"))
                                    DataGridView2.Rows(jk).Cells("Column39").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro2")) / 100 + Val(data_row11.Item("trem35"))
                                    DataGridView2.Rows(jk).Cells("Column40").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro3")) / 100 + Val(data_row11.Item("trem35"))
                                    DataGridView2.Rows(jk).Cells("Column41").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro4")) / 100 + Val(data_row11.Item("trem35"))
                                    DataGridView2.Rows(jk).Cells("Column42").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro5")) / 100 + Val(data_row11.Item("trem35"))
                                    DataGridView2.Rows(jk).Cells("Column45").Value =
                                        Val(data_row11.Item("trem35")) * Val(data_row11.Item("pro6")) / 100 + Val(data_row11.Item("trem35"))
                                End If
                                ' trem35, trem36 and trem37 are written for every row, whatever
                                ' pricing holds, so the base value stays visible beside the
                                ' computed prices.
                                DataGridView2.Rows(jk).Cells("Column46").Value = data_row11.Item("trem35")
                                DataGridView2.Rows(jk).Cells("Column47").Value = data_row11.Item("trem36")
                                DataGridView2.Rows(jk).Cells("Column48").Value = data_row11.Item("trem37")
                            Next
                        End If
                    Next
                    ' jk + 1 is the total across all entries. With no entries or no matches, jk
                    ' stays -1 and the label shows 0.
                    Label31.Text = jk + 1
                End If

                ' Each flag from bas356 to bas374 shows its column only when it equals 1; any
                ' other value hides it. This runs after every search in all three modes. Column54
                ' is not in this list, so its visibility is left as it was.
                If bas356 = 1 Then
                    Column30.Visible = True
                Else
                    Column30.Visible = False
                End If
                If bas357 = 1 Then
                    Column50.Visible = True
                Else
                    Column50.Visible = False
                End If
                If bas358 = 1 Then
                    Column51.Visible = True
                Else
                    Column51.Visible = False
                End If
                If bas359 = 1 Then
                    Column52.Visible = True
                Else
                    Column52.Visible = False
                End If

                ' Flags 360 to 365 control the columns holding the three units and the trem10,
                ' trem11 and trem34 fields, in the same order the fills write them.
                If bas360 = 1 Then
                    Column31.Visible = True
                Else
                    Column31.Visible = False
                End If
                If bas361 = 1 Then
                    Column33.Visible = True
                Else
                    Column33.Visible = False
                End If
                If bas362 = 1 Then
                    Column34.Visible = True
                Else
                    Column34.Visible = False
                End If
                If bas363 = 1 Then
                    Column35.Visible = True
                Else
                    Column35.Visible = False
                End If
                If bas364 = 1 Then
                    Column36.Visible = True
                Else
                    Column36.Visible = False
                End If
                If bas365 = 1 Then
                    Column37.Visible = True
                Else
                    Column37.Visible = False
                End If
                ' Flags 366 to 371 control the six price columns, whether they hold stored or
                ' computed prices.
                If bas366 = 1 Then
                    Column38.Visible = True
                Else
                    Column38.Visible = False
                End If
                If bas367 = 1 Then
                    Column39.Visible = True
                Else
                    Column39.Visible = False
                End If
                If bas368 = 1 Then
                    Column40.Visible = True
                Else
                    Column40.Visible = False
                End If
                If bas369 = 1 Then
                    Column41.Visible = True
                Else
                    Column41.Visible = False
                End If
                If bas370 = 1 Then
                    Column42.Visible = True
                Else
                    Column42.Visible = False
                End If
                If bas371 = 1 Then
                    Column45.Visible = True
                Else
                    Column45.Visible = False
                End If
                ' Flags 372 to 374 control the columns filled from trem35, trem36 and trem37.
                If bas372 = 1 Then
                    Column46.Visible = True
                Else
                    Column46.Visible = False
                End If
                If bas373 = 1 Then
                    Column47.Visible = True
                Else
                    Column47.Visible = False
                End If
                If bas374 = 1 Then
                    Column48.Visible = True
                Else
                    Column48.Visible = False
                End If
                ' Colouring and numbering run only after all rows and column visibility are set,
                ' so they see the final rows of this search.
                coloring_rows_DataGridView1(DataGridView2)
                AutoNumberDataGridRows(DataGridView2)
                ' Focus returns to the search box with the caret after the last character and
                ' nothing selected, so the next keystroke extends the current search text.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
            ' Any exception is shown with its message under a fixed caption and the handler
            ' returns. The grid may hold a partly filled result, and Label31 may still show the
            ' previous count.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub

End Class
