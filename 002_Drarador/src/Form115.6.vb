' Runs the search behind Form115's Panel3. Process1_Exited takes the search text from TextBox10
' and an optional mprime value from ComboBox5, queries treetable1 for rows whose mchek is 1, 4, 5
' or 6, copies the chosen columns into DataGridView2 and writes the row count to Label31.
' RadioButton6, 7 and 8 pick the match rule: the text anywhere in trem2, trem2 starting with the
' text, or a set of spelling variants built by go_research. go_research leaves its variants in
' ListBox7, which Process1_Exited reads right after calling it. The two CheckedChanged handlers
' save the chosen mode, set serch1 and rerun the search.
Imports System.Data.SqlClient

Partial Public Class Form115
    Inherits System.Windows.Forms.Form

#Region "Process1_Exited"

    ''' <summary>
    ''' Called directly by the CheckedChanged handlers below and ignores sender and e. It rebuilds
    ''' DataGridView2 from scratch on each call, using the shared fields strsql11, data_adapter11,
    ''' data_set11 and kk11 as working state.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' When Panel3 is hidden, no query runs, but the colouring, numbering and focus steps
            ' after this block still run.
            If Panel3.Visible Then
                Dim rr11 As String = ComboBox5.Text.Trim
                Dim TT1 As String = TextBox10.Text.Trim
                ' And binds tighter than Or, and "1" is converted for the numeric comparison. So
                ' any trimmed text of zero or one character ends here, whatever ComboBox5 holds.
                ' For example, "x" (length 1) clears the grid and returns, while "xy" goes on to
                ' the query.
                If (TT1 = "" And ComboBox5.Text = "" Or (TT1.Length <= "1")) Then
                    DataGridView2.Rows.Clear()
                    ' Gives focus back to TextBox10 with the caret after the last character and
                    ' nothing selected, so the user can keep typing.
                    TextBox10.Select()
                    TextBox10.Focus()
                    Me.TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                    Return
                End If

                ' Cleared before filling because the loops below write rows by index starting at
                ' 0.
                DataGridView2.Rows.Clear()


                If RadioButton6.Checked Then    'اشتقاق صوتي

                    If ComboBox5.Text.Trim = "" Then

                        ' AND binds tighter than OR, so each of the four OR terms is its own mchek
                        ' test plus the trem2 match. The '%' on both sides finds TT1 anywhere in
                        ' trem2, and rows come back sorted by mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t + '%' or mchek = 4 and trem2 like '%' + @t + '%' or mchek = 5 and trem2 like '%' + @t + '%' or mchek = 6 and trem2 like '%' + @t + '%' order by mfraction"

                    Else
                        ' Same four terms with mprime = @p added to each one, so every mchek value
                        ' is limited to the ComboBox5 entry.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t + '%' and mprime = @p or mchek = 4 and trem2 like '%' + @t + '%' and mprime = @p or mchek = 5 and trem2 like '%' + @t + '%' and mprime = @p or mchek = 6 and trem2 like '%' + @t + '%' and mprime = @p order by mfraction"
                    End If


                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@t", TT1)
                    ' @p is added even when the query text has no @p. SQL Server accepts a
                    ' declared parameter that the statement never uses.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@p", rr11)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 holds the last row index, so -1 means the query found nothing.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' Rows.Add with a count creates all kk11 + 1 empty rows at once, so the
                        ' loop can write into rows 0 to kk11 by index. Cell 0 is never written
                        ' here.
                        DataGridView2.Rows.Add(kk11 + 1)

                        For it = 0 To kk11
                            With DataGridView2

                                .Rows(it).Cells(1).Value = data_set11.Tables(0).Rows(it)("trem63")
                                .Rows(it).Cells(2).Value = data_set11.Tables(0).Rows(it)("mnumber")
                                ' close_lan decides which source columns feed cells 3, 7, 9 and
                                ' 11. "1" or "3" takes mname and unite1 to unite3, and "2" takes
                                ' trem1, trem25, trem28 and trem29. Any other value leaves those
                                ' four cells empty.
                                If close_lan = "1" Or close_lan = "3" Then

                                    .Rows(it).Cells(3).Value = data_set11.Tables(0).Rows(it)("mname")
                                ElseIf close_lan = "2" Then

                                    .Rows(it).Cells(3).Value = data_set11.Tables(0).Rows(it)("trem1")
                                End If

                                .Rows(it).Cells(4).Value = data_set11.Tables(0).Rows(it)("color")
                                .Rows(it).Cells(5).Value = data_set11.Tables(0).Rows(it)("from_in")
                                .Rows(it).Cells(6).Value = data_set11.Tables(0).Rows(it)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(it).Cells(7).Value = data_set11.Tables(0).Rows(it)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(it).Cells(7).Value = data_set11.Tables(0).Rows(it)("trem25")
                                End If

                                .Rows(it).Cells(8).Value = data_set11.Tables(0).Rows(it)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(it).Cells(9).Value = data_set11.Tables(0).Rows(it)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(it).Cells(9).Value = data_set11.Tables(0).Rows(it)("trem28")
                                End If

                                .Rows(it).Cells(10).Value = data_set11.Tables(0).Rows(it)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(it).Cells(11).Value = data_set11.Tables(0).Rows(it)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(it).Cells(11).Value = data_set11.Tables(0).Rows(it)("trem29")
                                End If

                                .Rows(it).Cells(12).Value = data_set11.Tables(0).Rows(it)("trem34")
                                .Rows(it).Cells(13).Value = data_set11.Tables(0).Rows(it)("pro1")
                                .Rows(it).Cells(14).Value = data_set11.Tables(0).Rows(it)("pro2")
                                .Rows(it).Cells(15).Value = data_set11.Tables(0).Rows(it)("pro3")
                                .Rows(it).Cells(16).Value = data_set11.Tables(0).Rows(it)("pro4")
                                .Rows(it).Cells(17).Value = data_set11.Tables(0).Rows(it)("pro5")
                                .Rows(it).Cells(18).Value = data_set11.Tables(0).Rows(it)("pro6")
                                .Rows(it).Cells(19).Value = data_set11.Tables(0).Rows(it)("trem35")
                                .Rows(it).Cells(20).Value = data_set11.Tables(0).Rows(it)("trem36")
                                .Rows(it).Cells(21).Value = data_set11.Tables(0).Rows(it)("trem37")

                            End With
                        Next
                        ' The dataset is emptied once its values have been copied into the grid
                        ' cells.
                        data_set11.Reset()

                        ' Label31 shows the row count, which is kk11 + 1.
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0

                    End If

                ElseIf RadioButton7.Checked Then 'اشتقاق معنوي

                    If ComboBox5.Text.Trim = "" Then

                        ' Differs from the mode above only in having no leading '%', so trem2 must
                        ' start with TT1. For example, "ab" matches "abc" but not "cab".
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @t + '%' or mchek = 4 and trem2 like @t + '%' or mchek = 5 and trem2 like @t + '%' or mchek = 6 and trem2 like @t + '%' order by mfraction"

                    Else
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @t + '%' and mprime = @p or mchek = 4 and trem2 like @t + '%' and mprime = @p or mchek = 5 and trem2 like @t + '%' and mprime = @p or mchek = 6 and trem2 like @t + '%' and mprime = @p order by mfraction"
                    End If


                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@t", TT1)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@p", rr11)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)

                        ' Same column mapping, close_lan choices included, as the loop in the
                        ' RadioButton6 branch.
                        For i2 = 0 To kk11

                            With DataGridView2
                                .Rows(i2).Cells(1).Value = data_set11.Tables(0).Rows(i2)("trem63")
                                .Rows(i2).Cells(2).Value = data_set11.Tables(0).Rows(i2)("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then

                                    .Rows(i2).Cells(3).Value = data_set11.Tables(0).Rows(i2)("mname")
                                ElseIf close_lan = "2" Then

                                    .Rows(i2).Cells(3).Value = data_set11.Tables(0).Rows(i2)("trem1")
                                End If

                                .Rows(i2).Cells(4).Value = data_set11.Tables(0).Rows(i2)("color")
                                .Rows(i2).Cells(5).Value = data_set11.Tables(0).Rows(i2)("from_in")
                                .Rows(i2).Cells(6).Value = data_set11.Tables(0).Rows(i2)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i2).Cells(7).Value = data_set11.Tables(0).Rows(i2)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i2).Cells(7).Value = data_set11.Tables(0).Rows(i2)("trem25")
                                End If

                                .Rows(i2).Cells(8).Value = data_set11.Tables(0).Rows(i2)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i2).Cells(9).Value = data_set11.Tables(0).Rows(i2)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i2).Cells(9).Value = data_set11.Tables(0).Rows(i2)("trem28")
                                End If

                                .Rows(i2).Cells(10).Value = data_set11.Tables(0).Rows(i2)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i2).Cells(11).Value = data_set11.Tables(0).Rows(i2)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i2).Cells(11).Value = data_set11.Tables(0).Rows(i2)("trem29")
                                End If

                                .Rows(i2).Cells(12).Value = data_set11.Tables(0).Rows(i2)("trem34")
                                .Rows(i2).Cells(13).Value = data_set11.Tables(0).Rows(i2)("pro1")
                                .Rows(i2).Cells(14).Value = data_set11.Tables(0).Rows(i2)("pro2")
                                .Rows(i2).Cells(15).Value = data_set11.Tables(0).Rows(i2)("pro3")
                                .Rows(i2).Cells(16).Value = data_set11.Tables(0).Rows(i2)("pro4")
                                .Rows(i2).Cells(17).Value = data_set11.Tables(0).Rows(i2)("pro5")
                                .Rows(i2).Cells(18).Value = data_set11.Tables(0).Rows(i2)("pro6")
                                .Rows(i2).Cells(19).Value = data_set11.Tables(0).Rows(i2)("trem35")
                                .Rows(i2).Cells(20).Value = data_set11.Tables(0).Rows(i2)("trem36")
                                .Rows(i2).Cells(21).Value = data_set11.Tables(0).Rows(i2)("trem37")
                            End With


                        Next
                        data_set11.Reset()

                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0

                    End If


                ElseIf RadioButton8.Checked Then 'بحث كلمات متشابهة
                    ' go_research replaces ListBox7 with spelling variants of TT1. Each variant is
                    ' then queried separately with the same contains rule as RadioButton6.
                    go_research(TT1)
                    ' va11 is the index of the last grid row written across all variants. Starting
                    ' at -1 makes the first added row 0. Results are appended variant by variant,
                    ' so a record that matches two variants shows up twice.
                    Dim va11 As Integer = -1
                    For i5 = 0 To ListBox7.Items.Count - 1
                        ' The current variant goes into the shared field u_name1 and takes TT1's
                        ' place as @t.
                        u_name1 = ListBox7.Items(i5)
                        If ComboBox5.Text.Trim = "" Then

                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t + '%' or mchek = 4 and trem2 like '%' + @t + '%' or mchek = 5 and trem2 like '%' + @t + '%' or mchek = 6 and trem2 like '%' + @t + '%' order by mfraction"

                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t + '%' and mprime = @p or mchek = 4 and trem2 like '%' + @t + '%' and mprime = @p or mchek = 5 and trem2 like '%' + @t + '%' and mprime = @p or mchek = 6 and trem2 like '%' + @t + '%' and mprime = @p order by mfraction"
                        End If


                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@t", u_name1)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@p", rr11)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then

                            For i2 = 0 To kk11

                                With DataGridView2
                                    data_row11 = data_set11.Tables(0).Rows(i2)

                                    va11 = va11 + 1
                                    ' Rows are added one at a time because the total is only known
                                    ' after every variant has been queried. Cells are addressed by
                                    ' column name rather than by index here.
                                    DataGridView2.Rows.Add()
                                    DataGridView2.Rows(va11).Cells("Column44").Value = data_row11("trem63")
                                    DataGridView2.Rows(va11).Cells("Column54").Value = data_row11("mnumber")
                                    If close_lan = "1" Or close_lan = "3" Then

                                        DataGridView2.Rows(va11).Cells("Column30").Value = data_row11("mname")
                                    ElseIf close_lan = "2" Then

                                        DataGridView2.Rows(va11).Cells("Column30").Value = data_row11("trem1")
                                    End If

                                    DataGridView2.Rows(va11).Cells("Column50").Value = data_row11("color")
                                    DataGridView2.Rows(va11).Cells("Column51").Value = data_row11("from_in")
                                    DataGridView2.Rows(va11).Cells("Column52").Value = data_row11("trem33")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(va11).Cells("Column31").Value = data_row11("unite1")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(va11).Cells("Column31").Value = data_row11("trem25")
                                    End If

                                    DataGridView2.Rows(va11).Cells("Column33").Value = data_row11("trem10")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(va11).Cells("Column34").Value = data_row11("unite2")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(va11).Cells("Column34").Value = data_row11("trem28")
                                    End If

                                    DataGridView2.Rows(va11).Cells("Column35").Value = data_row11("trem11")
                                    If close_lan = "1" Or close_lan = "3" Then
                                        DataGridView2.Rows(va11).Cells("Column36").Value = data_row11("unite3")
                                    ElseIf close_lan = "2" Then
                                        DataGridView2.Rows(va11).Cells("Column36").Value = data_row11("trem29")
                                    End If

                                    DataGridView2.Rows(va11).Cells("Column37").Value = data_row11("trem34")
                                    DataGridView2.Rows(va11).Cells("Column38").Value = data_row11("pro1")
                                    DataGridView2.Rows(va11).Cells("Column39").Value = data_row11("pro2")
                                    DataGridView2.Rows(va11).Cells("Column40").Value = data_row11("pro3")
                                    DataGridView2.Rows(va11).Cells("Column41").Value = data_row11("pro4")
                                    DataGridView2.Rows(va11).Cells("Column42").Value = data_row11("pro5")
                                    DataGridView2.Rows(va11).Cells("Column45").Value = data_row11("pro6")
                                    DataGridView2.Rows(va11).Cells("Column46").Value = data_row11("trem35")
                                    DataGridView2.Rows(va11).Cells("Column47").Value = data_row11("trem36")
                                    DataGridView2.Rows(va11).Cells("Column48").Value = data_row11("trem37")
                                End With

                            Next
                            data_set11.Reset()

                        End If

                    Next
                    ' va11 still at -1 means no variant matched anything, so the count is 0.
                    ' Otherwise it is va11 + 1.
                    If va11 = -1 Then
                        Label31.Text = 0
                    Else
                        Label31.Text = va11 + 1
                    End If

                End If

            End If
            ' Runs after every path through the Panel3 block, including the hidden-panel case and
            ' an empty result.
            Coloring_rows_DataGridView1(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
            TextBox10.Select()
            TextBox10.Focus()
            Me.TextBox10.SelectionStart = TextBox10.Text.Length
            TextBox10.SelectionLength = 0

        Catch ex As Exception
            ' Any exception, such as a failed connection or a missing column, is shown with code
            ' R1116. Grid rows already added before the failure stay in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - R1116")

        End Try

    End Sub

#End Region

#Region "go_research"
    ''' <summary>
    ''' Turns t1 into spelling variants in three passes, clearing ListBox5 to ListBox7 first. Pass
    ''' one splits t1 into words in ListBox5. Pass two expands words that begin with an alef form
    ''' into ListBox6. Pass three expands final-letter pairs into ListBox7, which is the list the
    ''' caller reads.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try

            Dim aa1 As String
            Dim yy1 As String
            Dim ot1 As String
            Dim xx11 As Integer = 1
            Dim zz11 As Integer = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The appended space makes sure the last word is also followed by a space and gets
            ' stored.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                aa1 = t1.Substring(i, 1)
                ' Trace for "ab cd", which becomes "ab cd ". At i = 2 the slice "ab " stores "ab"
                ' and sets zz11 to 3. At i = 5 the slice from 3 with length 3 is "cd ", which
                ' stores "cd".
                If aa1 = " " Then
                    ' xx11 stays 1 until the first word is stored, and zz11 marks where the next
                    ' word starts. Between repeated spaces the slice is blank and skipped, and
                    ' zz11 does not move. The next word's slice therefore carries leading spaces,
                    ' which Trim removes.
                    If xx11 = 1 Then
                        yy1 = t1.Substring(0, i + 1)
                        If yy1.Trim <> "" Then
                            ListBox5.Items.Add(yy1.Trim)
                            xx11 = xx11 + 1
                            zz11 = i + 1

                        End If
                    Else
                        yy1 = t1.Substring(zz11, i + 1 - zz11)
                        If yy1.Trim <> "" Then
                            ListBox5.Items.Add(yy1.Trim)
                            xx11 = xx11 + 1
                            zz11 = i + 1
                        End If
                    End If
                End If
            Next
            For i1 = 0 To ListBox5.Items.Count - 1
                aa1 = ListBox5.Items(i1)
                ' Every ListBox5 item is a non-empty trimmed word, so taking its first character
                ' cannot fail.
                yy1 = aa1.Substring(0, 1)
                ' A word beginning with any of the four listed alef forms gives four entries, one
                ' per form, with the rest of the word kept. Any other word passes through
                ' unchanged.
                If yy1 = "ا" Or yy1 = "أ" Or yy1 = "إ" Or yy1 = "آ" Then
                    ot1 = aa1.Substring(1, aa1.Length - 1)
                    ListBox6.Items.Add("ا" & ot1)
                    ListBox6.Items.Add("أ" & ot1)
                    ListBox6.Items.Add("إ" & ot1)
                    ListBox6.Items.Add("آ" & ot1)
                Else
                    ListBox6.Items.Add(aa1.Trim)
                End If
            Next
            For i2 = 0 To ListBox6.Items.Count - 1
                aa1 = ListBox6.Items(i2)
                ' ListBox6 items are never empty, even a one-letter alef word gives one-letter
                ' entries, so the last character always exists.
                yy1 = aa1.Substring(aa1.Length - 1, 1)
                ' Each of the two listed letter pairs is treated as interchangeable at the end of
                ' a word, and both spellings are emitted. A word that starts with an alef form and
                ' ends with one of these letters gives 4 × 2 = 8 entries. Duplicates are not
                ' removed.
                If yy1 = "ه" Or yy1 = "ة" Then
                    ot1 = aa1.Substring(0, aa1.Length - 1)
                    ListBox7.Items.Add(ot1 & "ة")
                    ListBox7.Items.Add(ot1 & "ه")
                ElseIf yy1 = "ي" Or yy1 = "ى" Then
                    ot1 = aa1.Substring(0, aa1.Length - 1)
                    ListBox7.Items.Add(ot1 & "ي")
                    ListBox7.Items.Add(ot1 & "ى")
                Else
                    ListBox7.Items.Add(aa1.Trim)
                End If
            Next

        Catch ex As Exception
            ' Errors are shown with code A5458. The lists keep whatever was added before the
            ' failure, and the caller goes on to query whatever ListBox7 holds.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5458")
        End Try
        Return
    End Sub
#End Region

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' While Form_Load115 is 1, the handler neither saves the mode nor searches.
        If Form_Load115 = 1 Then Return
        ' Reads all three buttons rather than only its own, so the stored mode and serch1
        ' follow whichever button ends up checked, also when this one is being unchecked.
        ' SaveSetting stores 1, 2 or 3 under Drarador\ranom\flat55.
        If RadioButton6.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        ' Reruns the search under the new mode. Switching between RadioButton6 and RadioButton7
        ' raises CheckedChanged on both buttons, so the search can run twice.
        Process1_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Same body as the RadioButton6 handler. Because both handlers read all three buttons,
    ''' whichever one fires stores the same mode and serch1 value.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load115 = 1 Then Return
        If RadioButton6.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Process1_Exited(sender, e)
    End Sub

End Class
