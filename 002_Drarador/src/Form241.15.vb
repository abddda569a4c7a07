' Searches treetable1 for the term typed in TextBox10 and lists the matches in DataGridView2,
' running when Process2 exits and only while Panel3 is visible. Three radio buttons pick the mode:
' the term anywhere in trem2, trem2 starting with the term, or a word search in which go_research
' first splits the term into words and expands Arabic letter variants into ListBox7, then each
' variant is queried in turn. A non-empty ComboBox5 restricts matches to that mprime value. The
' form-level adapter, data set and counter fields hold each query's results, and close_lan decides
' which language's name and unit fields fill the grid. The rows are then striped and numbered, and
' a double-click on a row ticks its first cell and passes control to Button1_Click.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports DevComponents.DotNetBar
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports DevComponents.DotNetBar.Metro
Imports Microsoft.Win32


Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DataGridView2 from scratch on each run. Any exception, such as a database error or
    ''' a missing column, is shown in a message box and leaves the grid as far as it got.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
            If Panel3.Visible = True Then
                ' The prime filter is read once here and bound as @prime in every branch.
                Dim u_prime As String = ComboBox5.Text.Trim
                Dim t1 As String = TextBox10.Text.Trim
                ' The string "1" is converted to a number for the length test, so any term of zero
                ' or one character clears the grid and returns. An empty term is already covered
                ' by the length test. This early return skips the striping and numbering at the
                ' end of the method.
                If (t1 = "" And ComboBox5.Text = "") Or t1.Length <= "1" Then
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                    Exit Sub
                End If
                ' Clearing before every search means each search replaces the previous results and
                ' never adds to them.
                DataGridView2.Rows.Clear()
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' AND binds tighter than OR, so each OR branch is one whole test: mchek is
                        ' 1, 4, 5 or 6 and trem2 contains the term anywhere. Results are sorted by
                        ' mfraction.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t1 + '%' or mchek = 4 and trem2 like '%' + @t1 + '%' or mchek = 5 and trem2 like '%' + @t1 + '%' or mchek = 6 and trem2 like '%' + @t1 + '%' order by mfraction"
                    Else
                        ' This is the same query with mprime = @prime repeated inside each OR
                        ' branch, so the prime filter applies to all four mchek values and not
                        ' just the last one.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t1 + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @t1 + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @t1 + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @t1 + '%' and mprime = @prime order by mfraction"
                    End If
                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    ' Both parameters are bound in both cases. The query without a prime filter
                    ' does not reference @prime, so that value has no effect there.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@t1", t1)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", u_prime)
                    data_set11 = New System.Data.DataSet()
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the last row index, so it is -1 when nothing matched. For example, 3
                    ' matches give kk11 = 2, three grid rows (0 to 2) and a label of 3.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' Adds all result rows in one call. Because the grid was just cleared,
                        ' grid row u lines up with result row u.
                        DataGridView2.Rows.Add(kk11 + 1)
                        For u = 0 To kk11
                            With DataGridView2
                                ' Cells are filled by position from 1 upward. Cell 0 is left
                                ' alone; the double-click handler uses it as the row's tick box.
                                .Rows(u).Cells(1).Value = data_set11.Tables(0).Rows(u).Item("trem63")
                                .Rows(u).Cells(2).Value = data_set11.Tables(0).Rows(u).Item("mnumber")
                                ' close_lan "1" or "3" shows mname and the unite fields, while "2"
                                ' shows trem1 and trem25/trem28/trem29. Any other value leaves
                                ' cells 3, 7, 9 and 11 empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(3).Value = data_set11.Tables(0).Rows(u).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(3).Value = data_set11.Tables(0).Rows(u).Item("trem1")
                                End If
                                .Rows(u).Cells(4).Value = data_set11.Tables(0).Rows(u).Item("color")
                                .Rows(u).Cells(5).Value = data_set11.Tables(0).Rows(u).Item("from_in")
                                .Rows(u).Cells(6).Value = data_set11.Tables(0).Rows(u).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(7).Value = data_set11.Tables(0).Rows(u).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(7).Value = data_set11.Tables(0).Rows(u).Item("trem25")
                                End If
                                .Rows(u).Cells(8).Value = data_set11.Tables(0).Rows(u).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(9).Value = data_set11.Tables(0).Rows(u).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(9).Value = data_set11.Tables(0).Rows(u).Item("trem28")
                                End If
                                .Rows(u).Cells(10).Value = data_set11.Tables(0).Rows(u).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(11).Value = data_set11.Tables(0).Rows(u).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(11).Value = data_set11.Tables(0).Rows(u).Item("trem29")
                                End If
                                .Rows(u).Cells(12).Value = data_set11.Tables(0).Rows(u).Item("trem34")
                                .Rows(u).Cells(13).Value = data_set11.Tables(0).Rows(u).Item("pro1")
                                .Rows(u).Cells(14).Value = data_set11.Tables(0).Rows(u).Item("pro2")
                                .Rows(u).Cells(15).Value = data_set11.Tables(0).Rows(u).Item("pro3")
                                .Rows(u).Cells(16).Value = data_set11.Tables(0).Rows(u).Item("pro4")
                                .Rows(u).Cells(17).Value = data_set11.Tables(0).Rows(u).Item("pro5")
                                .Rows(u).Cells(18).Value = data_set11.Tables(0).Rows(u).Item("pro6")
                                .Rows(u).Cells(19).Value = data_set11.Tables(0).Rows(u).Item("trem35")
                                .Rows(u).Cells(20).Value = data_set11.Tables(0).Rows(u).Item("trem36")
                                .Rows(u).Cells(21).Value = data_set11.Tables(0).Rows(u).Item("trem37")
                            End With
                        Next
                        ' Reset empties the data set's tables and data now that the values have
                        ' been copied into the grid.
                        data_set11.Reset()
                        data_set11.Reset()
                        ' Label35 shows the match count. The integer is converted to text on
                        ' assignment.
                        Label35.Text = kk11 + 1
                    Else
                        Label35.Text = 0
                    End If
                ElseIf RadioButton7.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' Prefix mode: the pattern only adds a trailing wildcard, so trem2 must
                        ' start with the term. The mchek and optional mprime tests are the same as
                        ' in the contains mode.
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like @t1 + '%' or mchek = 4 and trem2 like @t1 + '%' or mchek = 5 and trem2 like @t1 + '%' or mchek = 6 and trem2 like @t1 + '%' order by mfraction"
                    Else
                        strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like @t1 + '%' and mprime = @prime or mchek = 4 and trem2 like @t1 + '%' and mprime = @prime or mchek = 5 and trem2 like @t1 + '%' and mprime = @prime or mchek = 6 and trem2 like @t1 + '%' and mprime = @prime order by mfraction"
                    End If
                    data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@t1", t1)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", u_prime)
                    data_set11 = New System.Data.DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For u = 0 To kk11
                            With DataGridView2
                                .Rows(u).Cells(1).Value = data_set11.Tables(0).Rows(u).Item("trem63")
                                .Rows(u).Cells(2).Value = data_set11.Tables(0).Rows(u).Item("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(3).Value = data_set11.Tables(0).Rows(u).Item("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(3).Value = data_set11.Tables(0).Rows(u).Item("trem1")
                                End If
                                .Rows(u).Cells(4).Value = data_set11.Tables(0).Rows(u).Item("color")
                                .Rows(u).Cells(5).Value = data_set11.Tables(0).Rows(u).Item("from_in")
                                .Rows(u).Cells(6).Value = data_set11.Tables(0).Rows(u).Item("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(7).Value = data_set11.Tables(0).Rows(u).Item("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(7).Value = data_set11.Tables(0).Rows(u).Item("trem25")
                                End If
                                .Rows(u).Cells(8).Value = data_set11.Tables(0).Rows(u).Item("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(9).Value = data_set11.Tables(0).Rows(u).Item("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(9).Value = data_set11.Tables(0).Rows(u).Item("trem28")
                                End If
                                .Rows(u).Cells(10).Value = data_set11.Tables(0).Rows(u).Item("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(u).Cells(11).Value = data_set11.Tables(0).Rows(u).Item("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(u).Cells(11).Value = data_set11.Tables(0).Rows(u).Item("trem29")
                                End If
                                .Rows(u).Cells(12).Value = data_set11.Tables(0).Rows(u).Item("trem34")
                                .Rows(u).Cells(13).Value = data_set11.Tables(0).Rows(u).Item("pro1")
                                .Rows(u).Cells(14).Value = data_set11.Tables(0).Rows(u).Item("pro2")
                                .Rows(u).Cells(15).Value = data_set11.Tables(0).Rows(u).Item("pro3")
                                .Rows(u).Cells(16).Value = data_set11.Tables(0).Rows(u).Item("pro4")
                                .Rows(u).Cells(17).Value = data_set11.Tables(0).Rows(u).Item("pro5")
                                .Rows(u).Cells(18).Value = data_set11.Tables(0).Rows(u).Item("pro6")
                                .Rows(u).Cells(19).Value = data_set11.Tables(0).Rows(u).Item("trem35")
                                .Rows(u).Cells(20).Value = data_set11.Tables(0).Rows(u).Item("trem36")
                                .Rows(u).Cells(21).Value = data_set11.Tables(0).Rows(u).Item("trem37")
                            End With
                        Next
                        data_set11.Reset()
                        Label35.Text = kk11 + 1
                    Else
                        Label35.Text = 0
                    End If
                ElseIf RadioButton8.Checked = True Then
                    ' go_research must run first, because the loop below reads the variant list it
                    ' leaves in ListBox7.
                    go_research(t1)
                    Dim i As Integer
                    ' j is the grid row index across all variants. It starts at -1 so that the
                    ' first added row is row 0, and j + 1 ends up as the total number of rows
                    ' added.
                    Dim j As Integer = -1
                    For i = 0 To ListBox7.Items.Count - 1
                        u_name1 = ListBox7.Items(i)
                        If ComboBox5.Text.Trim = "" Then
                            ' Each variant is matched anywhere in trem2. A record that matches
                            ' several variants is added once for each variant that matches.
                            strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @name + '%' or mchek = 4 and trem2 like '%' + @name + '%' or mchek = 5 and trem2 like '%' + @name + '%' or mchek = 6 and trem2 like '%' + @name + '%' order by mfraction"
                        Else
                            strSQL11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @name + '%' and mprime = @prime or mchek = 4 and trem2 like '%' + @name + '%' and mprime = @prime or mchek = 5 and trem2 like '%' + @name + '%' and mprime = @prime or mchek = 6 and trem2 like '%' + @name + '%' and mprime = @prime order by mfraction"
                        End If
                        data_adapter11 = New System.Data.SqlClient.SqlDataAdapter(strSQL11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@name", CStr(u_name1))
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@prime", u_prime)
                        data_set11 = New System.Data.DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            For k = 0 To kk11
                                With DataGridView2
                                    data_row11 = data_set11.Tables(0).Rows(k)
                                    j += 1
                                    ' Rows are added one at a time here, because the total is not
                                    ' known until every variant has been queried.
                                    DataGridView2.Rows.Add()
                                    ' This branch addresses cells by column name rather than by
                                    ' position, so renaming a grid column breaks this branch and
                                    ' not the other two.
                                    DataGridView2.Rows(j).Cells("Column44").Value = data_row11.Item("trem63")
                                    DataGridView2.Rows(j).Cells("Column54").Value = data_row11.Item("mnumber")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(j).Cells("Column30").Value = data_row11.Item("mname")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(j).Cells("Column30").Value = data_row11.Item("trem1")
                                    End If
                                    DataGridView2.Rows(j).Cells("Column50").Value = data_row11.Item("color")
                                    DataGridView2.Rows(j).Cells("Column51").Value = data_row11.Item("from_in")
                                    DataGridView2.Rows(j).Cells("Column52").Value = data_row11.Item("trem33")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(j).Cells("Column31").Value = data_row11.Item("unite1")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(j).Cells("Column31").Value = data_row11.Item("trem25")
                                    End If
                                    DataGridView2.Rows(j).Cells("Column33").Value = data_row11.Item("trem10")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(j).Cells("Column34").Value = data_row11.Item("unite2")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(j).Cells("Column34").Value = data_row11.Item("trem28")
                                    End If
                                    DataGridView2.Rows(j).Cells("Column35").Value = data_row11.Item("trem11")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(j).Cells("Column36").Value = data_row11.Item("unite3")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(j).Cells("Column36").Value = data_row11.Item("trem29")
                                    End If
                                    DataGridView2.Rows(j).Cells("Column37").Value = data_row11.Item("trem34")
                                    DataGridView2.Rows(j).Cells("Column38").Value = data_row11.Item("pro1")
                                    DataGridView2.Rows(j).Cells("Column39").Value = data_row11.Item("pro2")
                                    DataGridView2.Rows(j).Cells("Column40").Value = data_row11.Item("pro3")
                                    DataGridView2.Rows(j).Cells("Column41").Value = data_row11.Item("pro4")
                                    DataGridView2.Rows(j).Cells("Column42").Value = data_row11.Item("pro5")
                                    DataGridView2.Rows(j).Cells("Column45").Value = data_row11.Item("pro6")
                                    DataGridView2.Rows(j).Cells("Column46").Value = data_row11.Item("trem35")
                                    DataGridView2.Rows(j).Cells("Column47").Value = data_row11.Item("trem36")
                                    DataGridView2.Rows(j).Cells("Column48").Value = data_row11.Item("trem37")
                                End With
                            Next
                            data_set11.Reset()
                        End If
                    Next
                    ' This is set even when no variant matched; in that case j is still -1 and the
                    ' label shows 0.
                    Label35.Text = j + 1
                End If
            End If
            ' Runs after every search, including when Panel3 is hidden, so the grid is always
            ' restriped and renumbered.
            Coloring_rows_DataGridView1(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
            ' Puts focus back in the search box with the caret at the end, so the user can keep
            ' typing.
            TextBox10.Select()
            TextBox10.Focus()
            TextBox10.SelectionStart = TextBox10.Text.Length
            TextBox10.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5260")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ListBox7 with every spelling variant of each word in t1, passing through two
    ''' intermediate lists, ListBox5 and ListBox6. All three lists are cleared first, so only the
    ''' latest term's variants remain. The caller has already trimmed t1 and ensured it is at least
    ''' two characters long.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim u_str1 As String
            Dim u_str2 As String
            Dim u_str3 As String
            Dim qq As Integer = 1
            Dim qq1 As Integer = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The added trailing space lets the last word end at a space, just like the words
            ' before it.
            t1 = t1 & " "
            ' Splits on single spaces. qq stays 1 until the first word is found, which is then cut
            ' from index 0. qq1 marks where the next word begins. A run of spaces produces
            ' segments that are empty after trimming; these are skipped without moving qq1, so the
            ' next word's segment includes those spaces and is trimmed. For example, "ab  cd"
            ' yields "ab" (qq1 = 3), then " cd " trimmed to "cd".
            For i = 0 To t1.Length - 1
                u_str1 = t1.Substring(i, 1)
                If u_str1 = " " Then
                    If qq = 1 Then
                        u_str2 = t1.Substring(0, i + 1)
                        If u_str2.Trim <> "" Then
                            ListBox5.Items.Add(u_str2.Trim)
                            qq += 1
                            qq1 = i + 1
                        End If
                    Else
                        u_str2 = t1.Substring(qq1, i + 1 - qq1)
                        If u_str2.Trim <> "" Then
                            ListBox5.Items.Add(u_str2.Trim)
                            qq += 1
                            qq1 = i + 1
                        End If
                    End If

                End If
            Next
            ' Every word here is non-empty after trimming, so taking its first character cannot
            ' fail.
            For i = 0 To ListBox5.Items.Count - 1
                u_str1 = ListBox5.Items(i)
                u_str2 = u_str1.Substring(0, 1)
                ' A word starting with any of the four alef forms is expanded into all four forms
                ' followed by the rest of the word. For a one-letter word, the rest is empty and
                ' the four variants are single letters.
                If u_str2 = "ا" Or u_str2 = "أ" Or u_str2 = "إ" Or u_str2 = "آ" Then
                    u_str3 = u_str1.Substring(1, u_str1.Length - 1)
                    ListBox6.Items.Add("ا" & u_str3)
                    ListBox6.Items.Add("أ" & u_str3)
                    ListBox6.Items.Add("إ" & u_str3)
                    ListBox6.Items.Add("آ" & u_str3)
                Else
                    ListBox6.Items.Add(u_str1.Trim)
                End If
            Next
            ' Second expansion over ListBox6: a final ha or ta marbuta gives both endings, and a
            ' final ya or alef maqsura gives both of those. A word that starts with alef and ends
            ' in ta marbuta therefore becomes 4 × 2 = 8 entries in ListBox7.
            For i = 0 To ListBox6.Items.Count - 1
                u_str1 = ListBox6.Items(i)
                u_str2 = u_str1.Substring(u_str1.Length - 1, 1)
                If u_str2 = "ه" Or u_str2 = "ة" Then
                    u_str3 = u_str1.Substring(0, u_str1.Length - 1)
                    ListBox7.Items.Add(u_str3 & "ة")
                    ListBox7.Items.Add(u_str3 & "ه")
                ElseIf u_str2 = "ي" Or u_str2 = "ى" Then
                    u_str3 = u_str1.Substring(0, u_str1.Length - 1)
                    ListBox7.Items.Add(u_str3 & "ي")
                    ListBox7.Items.Add(u_str3 & "ى")
                Else
                    ListBox7.Items.Add(u_str1.Trim)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub

    ''' <summary>
    ''' Ticks cell 0 of the current row and then runs Button1_Click with the same sender and event
    ''' arguments.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim tas As Integer
            ' If there is no current row, reading its index throws. Row 0 is used in that case.
            Try
                ' The index is converted to text and back to an Integer on assignment.
                tas = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                tas = 0
            End Try
            ' On an empty grid this line throws. The outer handler catches the error and shows
            ' nothing, so Button1_Click is not called.
            DataGridView2.Rows(tas).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stripes any grid passed in: even rows get PowderBlue and odd rows get Ivory. For example,
    ''' rows 0, 1, 2 become PowderBlue, Ivory, PowderBlue.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Dim u_color As Integer
        Try
            For kl = 0 To dgv.Rows.Count - 1
                ' Row 0 always starts the pattern. u_color records the color just used, so each
                ' later row takes the other one.
                If kl = 0 Then
                    dgv.Rows(kl).DefaultCellStyle.BackColor = Color.PowderBlue
                    u_color = 1
                ElseIf u_color = 1 Then
                    dgv.Rows(kl).DefaultCellStyle.BackColor = Color.Ivory
                    u_color = 0
                Else
                    dgv.Rows(kl).DefaultCellStyle.BackColor = Color.PowderBlue
                    u_color = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4125")
        End Try
    End Sub

End Class
