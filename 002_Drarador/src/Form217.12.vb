Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    Private Sub Process4_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process4.Exited
        Try
            ' The search runs only while Panel3 is shown. Column visibility, colouring and
            ' numbering below still run either way.
            If Panel3.Visible = True Then
                Dim zoka As String = ComboBox5.Text.Trim

                Dim ix As String = TextBox10.Text.Trim
                ' VB's And binds tighter than Or, so this reads (both empty) Or (length ≤ 1). Any
                ' search text under two characters clears the grid and stops, even when a category
                ' is chosen. The string "1" is converted to a number for the comparison.
                If ix = "" And ComboBox5.Text = "" Or ix.Length <= "1" Then
                    DataGridView2.Rows.Clear()
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                    Exit Sub
                End If
                If ttranim1 = "rr" And ix = "0" Then
                    Exit Sub
                ElseIf ttranim1 = "rr" And ix = "1" Then
                    Exit Sub
                End If
                DataGridView2.Rows.Clear()
                If RadioButton6.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        ' In SQL, AND binds tighter than OR, so this matches items whose mchek is
                        ' 1, 4, 5 or 6 and whose trem2 fits the pattern. Results come back ordered
                        ' by mfraction.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix or mchek = 4 and trem2 like @ix or mchek = 5 and trem2 like @ix or mchek = 6 and trem2 like @ix order by mfraction"
                    Else
                        ' Each OR group repeats mprime = @zoka, so the category applies to every
                        ' mchek value. Dropping it from one group would let that group ignore the
                        ' category.
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix and mprime = @zoka or mchek = 4 and trem2 like @ix and mprime = @zoka or mchek = 5 and trem2 like @ix and mprime = @zoka or mchek = 6 and trem2 like @ix and mprime = @zoka order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    ' Contains match: "ab" becomes "%ab%".
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@ix", "%" & ix & "%")
                    ' This parameter is added on every run. The query without a category does not
                    ' refer to @zoka.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@zoka", zoka)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the last row index, or -1 when nothing matched.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        ' Adds all rows at once. Because the grid was cleared above, grid row i
                        ' lines up with data row i.
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i As Integer = 0 To kk11
                            With DataGridView2
                                ' Cells are addressed by position here. Indexes 1 to 11 must stay
                                ' in the order Column54, Column30, Column50, Column51, Column52,
                                ' Column31, Column33, Column34, Column35, Column36, Column37,
                                ' because the variant branch below fills the same cells by those
                                ' names. Cell 0 is the tick column set from CheckBox2.
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                ' close_lan "1" or "3" takes mname and the unite columns, while
                                ' "2" takes trem1, trem25, trem28 and trem29. Any other value
                                ' leaves these cells empty.
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                End If
                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                            End With
                        Next
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton7.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix or mchek = 4 and trem2 like @ix or mchek = 5 and trem2 like @ix or mchek = 6 and trem2 like @ix order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix and mprime = @zoka or mchek = 4 and trem2 like @ix and mprime = @zoka or mchek = 5 and trem2 like @ix and mprime = @zoka or mchek = 6 and trem2 like @ix and mprime = @zoka order by mfraction"
                    End If
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    ' Starts-with match: "ab" becomes "ab%".
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@ix", ix & "%")
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@zoka", zoka)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i As Integer = 0 To kk11
                            With DataGridView2
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("mname")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(2).Value = data_set11.Tables(0).Rows(i)("trem1")
                                End If
                                .Rows(i).Cells(3).Value = data_set11.Tables(0).Rows(i)("color")
                                .Rows(i).Cells(4).Value = data_set11.Tables(0).Rows(i)("from_in")
                                .Rows(i).Cells(5).Value = data_set11.Tables(0).Rows(i)("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("unite1")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(6).Value = data_set11.Tables(0).Rows(i)("trem25")
                                End If
                                .Rows(i).Cells(7).Value = data_set11.Tables(0).Rows(i)("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("unite2")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(8).Value = data_set11.Tables(0).Rows(i)("trem28")
                                End If
                                .Rows(i).Cells(9).Value = data_set11.Tables(0).Rows(i)("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("unite3")
                                ElseIf close_lan = "2" Then
                                    .Rows(i).Cells(10).Value = data_set11.Tables(0).Rows(i)("trem29")
                                End If
                                .Rows(i).Cells(11).Value = data_set11.Tables(0).Rows(i)("trem34")
                            End With
                        Next
                        data_set11.Reset()
                        Label31.Text = kk11 + 1
                    Else
                        Label31.Text = 0
                    End If
                ElseIf RadioButton8.Checked = True Then
                    Call go_research(ix)
                    ' b is the index of the last grid row written, with -1 meaning none yet. It is
                    ' declared String, so b + 1 converts it to a number and back.
                    Dim b As String = -1

                    Dim a As String
                    For i As Integer = 0 To ListBox7.Items.Count - 1
                        a = ListBox7.Items(i)

                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @a or mchek = 4 and trem2 like @a or mchek = 5 and trem2 like @a or mchek = 6 and trem2 like @a order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @a and mprime = @zoka or mchek = 4 and trem2 like @a and mprime = @zoka or mchek = 5 and trem2 like @a and mprime = @zoka or mchek = 6 and trem2 like @a and mprime = @zoka order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        ' Each variant runs as its own contains query and its rows are appended.
                        ' The list is therefore the union over all words and spellings, and an
                        ' item that matches several variants is listed once per variant.
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@a", "%" & a & "%")
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@zoka", zoka)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then

                            For p As Integer = 0 To kk11
                                Dim y As DataGridView = DataGridView2
                                data_row11 = data_set11.Tables(0).Rows(p)
                                b = b + 1
                                ' Rows.Add() appends one row. The grid was cleared above, so the
                                ' new row's index equals b.
                                DataGridView2.Rows.Add()
                                DataGridView2.Rows(b).Cells("Column54").Value = data_row11("mnumber")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(b).Cells("Column30").Value = data_row11("mname")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(b).Cells("Column30").Value = data_row11("trem1")
                                End If
                                DataGridView2.Rows(b).Cells("Column50").Value = data_row11("color")
                                DataGridView2.Rows(b).Cells("Column51").Value = data_row11("from_in")
                                DataGridView2.Rows(b).Cells("Column52").Value = data_row11("trem33")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(b).Cells("Column31").Value = data_row11("unite1")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(b).Cells("Column31").Value = data_row11("trem25")
                                End If
                                DataGridView2.Rows(b).Cells("Column33").Value = data_row11("trem10")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(b).Cells("Column34").Value = data_row11("unite2")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(b).Cells("Column34").Value = data_row11("trem28")
                                End If
                                DataGridView2.Rows(b).Cells("Column35").Value = data_row11("trem11")
                                If close_lan = "1" Or close_lan = "3" Then
                                    DataGridView2.Rows(b).Cells("Column36").Value = data_row11("unite3")
                                ElseIf close_lan = "2" Then
                                    DataGridView2.Rows(b).Cells("Column36").Value = data_row11("trem29")
                                End If
                                DataGridView2.Rows(b).Cells("Column37").Value = data_row11("trem34")
                            Next
                            data_set11.Reset()
                        End If

                    Next
                    If b = -1 Then
                        b = 0

                    End If
                    Label31.Text = b + 1
                End If
            End If
            ' A bas flag of 1 shows its column and any other value hides it. Column54 has no flag
            ' and keeps its designer setting. None of this runs when the search exits early above.
            If bas636 = 1 Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas637 = 1 Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas638 = 1 Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas639 = 1 Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If
            If bas640 = 1 Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas641 = 1 Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas642 = 1 Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas643 = 1 Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If
            If bas644 = 1 Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas645 = 1 Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            ' Colouring and numbering run after all rows are added, so they cover the final list.
            Call coloring_rows_DataGridView1(DataGridView2)

            Call AutoNumberDataGridRows(DataGridView2)
            ' Returns focus to the search box with the caret at the end, so typing can continue.
            TextBox10.Select()
            TextBox10.Focus()
            TextBox10.SelectionStart = TextBox10.Text.Length
            TextBox10.SelectionLength = 0
        Catch ex As Exception
            ' Any failure while searching or filling is shown with code A2131. The grid keeps
            ' whatever rows were added before it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2131")
        End Try
    End Sub

    ''' <summary>
    ''' Builds spelling variants of t1 into ListBox7 in three stages: split into words (ListBox5),
    ''' swap the alef forms at the start (ListBox6), then swap the ending forms (ListBox7). Example:
    ''' a word that starts with alef and ends in teh marbuta gives 4 × 2 = 8 variants.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim t2, t3, t4 As String
            Dim x As Integer = 1
            Dim c As Integer = 0

            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The trailing space closes the last word, so the loop below adds it.
            t1 = t1 & " "

            For i As Integer = 0 To t1.Length - 1
                t2 = t1.Substring(i, 1)
                ' c is where the current word starts. Runs of spaces give blank pieces, which are
                ' skipped without moving c. Example: "ab  cd" gives "ab" and "cd".
                If t2 = " " Then
                    If x = 1 Then
                        t3 = t1.Substring(0, i + 1)
                        If t3.Trim <> "" Then
                            ListBox5.Items.Add(t3.Trim)
                            x = x + 1
                            c = i + 1
                        End If
                    Else
                        t3 = t1.Substring(c, i + 1 - c)
                        If t3.Trim <> "" Then

                            ListBox5.Items.Add(t3.Trim)
                            x = x + 1
                            c = i + 1
                        End If
                    End If
                End If
            Next
            For i As Integer = 0 To ListBox5.Items.Count - 1
                t2 = ListBox5.Items(i)
                ' Words are never blank here because blank pieces were skipped, so Substring(0, 1)
                ' always has a character to take.
                t3 = t2.Substring(0, 1)
                ' A word starting with any of the four alef forms is replaced by four words, one
                ' per form. A one-letter word becomes the four forms alone.
                If t3 = "ا" Or t3 = "أ" Or t3 = "إ" Or t3 = "آ" Then
                    t4 = t2.Substring(1, t2.Length - 1)
                    ListBox6.Items.Add("ا" & t4)
                    ListBox6.Items.Add("أ" & t4)
                    ListBox6.Items.Add("إ" & t4)
                    ListBox6.Items.Add("آ" & t4)
                Else
                    ListBox6.Items.Add(t2.Trim)
                End If
            Next
            For i As Integer = 0 To ListBox6.Items.Count - 1
                t2 = ListBox6.Items(i)
                t3 = t2.Substring(t2.Length - 1, 1)
                ' A final heh or teh marbuta gives both endings, and a final yeh or alef maksura
                ' gives both of those. Other words pass through unchanged.
                If t3 = "ه" Or t3 = "ة" Then
                    t4 = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t4 & "ة")
                    ListBox7.Items.Add(t4 & "ه")
                ElseIf t3 = "ي" Or t3 = "ى" Then
                    t4 = t2.Substring(0, t2.Length - 1)
                    ListBox7.Items.Add(t4 & "ي")
                    ListBox7.Items.Add(t4 & "ى")
                Else
                    ListBox7.Items.Add(t2.Trim)
                End If
            Next

        Catch ex As Exception
            ' Errors show code A5458. ListBox7 then holds whatever variants were added before the
            ' failure, and the caller still searches them.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5458")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row colours, with even rows PowderBlue and odd rows Ivory, starting at row 0.
    ''' Every row in dgv is counted, including the new-row placeholder if the grid shows one.
    ''' </summary>
    Public Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim a As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    a = 1
                ElseIf a = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    a = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.PowderBlue
                    a = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4125")
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the search when the category changes. With fewer than two characters in the search
    ''' box, this clears the grid instead.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Sets cell 0 of rows 0 to dr12 inclusive to match CheckBox2. dr12 must therefore be a last
    ''' row index (count - 1), and it is read after lap_datagridveiw2 runs.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Call lap_datagridveiw2()
        For i As Integer = 0 To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(i).Cells(0).Value = True
            Else
                DataGridView2.Rows(i).Cells(0).Value = False
            End If
        Next
    End Sub


End Class
