' Drives the item search panel of an issue invoice and the invoice's delete, close and print
' actions. Process4_Exited runs when Process4 exits and when ComboBox5's selection changes. It
' queries treetable1 in contains, prefix or spelling-variant mode, with go_research building the
' variants, and fills DataGridView2. Button1_Click then copies the ticked rows into DataGridView1,
' starting at mow_data1_row. lap_datagridveiw2 sets dr12 as the last filled search row, and it
' must run before any loop over rows 0 to dr12. ToolStripButton3_Click logs a delete in libraa21,
' then removes the invoice's related rows before its drarador39 rows.
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills DataGridView2 from treetable1. The trimmed TextBox10 text is the search term and
    ''' ComboBox5 is an optional mprime filter; the checked radio button picks the match mode.
    ''' Column visibility, row colours and numbering are then reapplied, and the caret goes back to
    ''' the end of TextBox10. Any exception is shown in a message box and does not leave the
    ''' handler.
    ''' </summary>
    Private Sub Process4_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process4.Exited
        Try
            ' Only a visible search panel is re-queried; the column visibility, colouring and
            ' focus steps after this block run either way.
            If Panel3.Visible = True Then
                Dim zoka As String = ComboBox5.Text.Trim

                Dim ix As String = TextBox10.Text.Trim
                ' And binds tighter than Or, and Length is compared with "1" as a number. So any
                ' trimmed term of zero or one character clears the results and stops here: "a"
                ' exits, "ab" goes on to search.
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
                ' The grid is emptied before every query, so each search replaces the previous
                ' results rather than adding to them.
                DataGridView2.Rows.Clear()
                ' Contains mode wraps the term in % on both sides, so "ab" matches any trem2 that
                ' holds ab anywhere.
                If RadioButton6.Checked = True Then
                    ' A row qualifies when mchek is 1, 4, 5 or 6 and trem2 matches @ix. With a
                    ' ComboBox5 value, each of those alternatives also requires mprime = @zoka.
                    ' Results are ordered by mfraction, and @zoka is always supplied even when the
                    ' query text does not use it.
                    If ComboBox5.Text.Trim = "" Then
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix or mchek = 4 and trem2 like @ix or mchek = 5 and trem2 like @ix or mchek = 6 and trem2 like @ix order by mfraction"
                    Else
                        strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @ix and mprime = @zoka or mchek = 4 and trem2 like @ix and mprime = @zoka or mchek = 5 and trem2 like @ix and mprime = @zoka or mchek = 6 and trem2 like @ix and mprime = @zoka order by mfraction"
                    End If
                    ' data_adapter11 and data_set11 are declared outside this method and are
                    ' replaced on every query, so they hold only the latest results.
                    data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@ix", "%" & ix & "%")
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@zoka", zoka)
                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the last row index, so -1 means no match. Otherwise kk11 + 1 blank
                    ' grid rows are added in one call and then filled by index.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 >= 0 Then
                        DataGridView2.Rows.Add(kk11 + 1)
                        For i As Integer = 0 To kk11
                            With DataGridView2
                                .Rows(i).Cells(1).Value = data_set11.Tables(0).Rows(i)("mnumber")
                                ' close_lan picks the text columns. A value of 1 or 3 reads mname
                                ' and unite1 to unite3, and 2 reads trem1, trem25, trem28 and
                                ' trem29. Any other value leaves those cells empty.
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
                        ' Label31 shows how many rows were found: 7 matches give kk11 = 6 and a
                        ' label of 7, and no match shows 0.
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
                    ' The term is followed by % only, so "ab" matches abc but not cab.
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
                    ' Variant mode: go_research fills ListBox7 with spelling variants of every
                    ' word, and each variant is searched with a contains pattern. Results from all
                    ' variants are appended, so an item matches when its trem2 holds any one
                    ' variant of any word. An item that matches several variants appears once per
                    ' variant.
                    Call go_research(ix)
                    ' b is the index of the last appended row, kept in a String and converted at
                    ' each use. Starting at -1 makes the first row 0, and b + 1 afterwards is the
                    ' total shown in Label31.
                    Dim b As String = -1

                    Dim a As String
                    For i As Integer = 0 To ListBox7.Items.Count - 1
                        a = ListBox7.Items(i)

                        If ComboBox5.Text.Trim = "" Then
                            ' These are the same mchek, trem2 and mprime conditions as the other
                            ' modes, applied to one variant per query.
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @a or mchek = 4 and trem2 like @a or mchek = 5 and trem2 like @a or mchek = 6 and trem2 like @a order by mfraction"
                        Else
                            strsql11 = "select * from treetable1 where mchek = '1' and trem2 like @a and mprime = @zoka or mchek = 4 and trem2 like @a and mprime = @zoka or mchek = 5 and trem2 like @a and mprime = @zoka or mchek = 6 and trem2 like @a and mprime = @zoka order by mfraction"
                        End If
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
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
                                ' Rows are added one at a time because the total is known only
                                ' after every variant has been queried. Cells are addressed here
                                ' by column name rather than by index.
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
                            ' Reset empties the data set before the next variant's query creates a
                            ' new one.
                            data_set11.Reset()
                        End If

                    Next
                    Label31.Text = b + 1
                End If
            End If
            ' Each flag from bas636 to bas645 shows its column when it equals 1 and hides it for
            ' any other value. This runs on every call, even when Panel3 is hidden.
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
            ' Colouring and numbering come after the rows exist, since both walk the rows now in
            ' DataGridView2.
            Call coloring_rows_DataGridView1(DataGridView2)

            Call AutoNumberDataGridRows(DataGridView2)
            ' Focus returns to TextBox10 with the caret after the last character and nothing
            ' selected, so further typing extends the term instead of replacing it.
            TextBox10.Select()
            TextBox10.Focus()
            TextBox10.SelectionStart = TextBox10.Text.Length
            TextBox10.SelectionLength = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2131")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the search variants in three steps. It splits the term on spaces into ListBox5,
    ''' expands a leading alef into all four alef forms in ListBox6, then expands a final heh or teh
    ''' marbuta, or a final yeh or alef maksura, into both forms in ListBox7. All three lists are
    ''' cleared first, so nothing from an earlier search remains. A word that starts with alef and
    ''' ends with teh marbuta yields 4 × 2 = 8 entries.
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim t2, t3, t4 As String
            Dim x As Integer = 1
            Dim c As Integer = 0

            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The added trailing space makes the last word end at a space like every other word,
            ' so the loop needs no end-of-text case.
            t1 = t1 & " "

            ' c marks where the next word starts, and x stays 1 until the first non-empty word is
            ' taken. Trace "ab  cd ": at i = 2, "ab" is added and c becomes 3. At i = 3, the slice
            ' is only a space, so it is skipped and c stays 3. At i = 6, Substring(3, 4) trims to
            ' "cd". Doubled spaces therefore produce no empty words.
            For i As Integer = 0 To t1.Length - 1
                t2 = t1.Substring(i, 1)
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
                ' Only trimmed, non-empty words reach ListBox5, so Substring(0, 1) always has a
                ' letter to take.
                t3 = t2.Substring(0, 1)
                If t3 = "ا" Or t3 = "أ" Or t3 = "إ" Or t3 = "آ" Then
                    ' t4 is the word without its first letter; a one-letter word gives an empty t4
                    ' and so adds the four bare alef forms.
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
                ' The ending is checked on every ListBox6 entry, so each of a word's four alef
                ' forms gets both endings too.
                t3 = t2.Substring(t2.Length - 1, 1)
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
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5458")
        End Try
    End Sub

    ''' <summary>
    ''' Paints rows alternately, PowderBlue on even indexes and Ivory on odd ones: rows 0, 1 and 2
    ''' become PowderBlue, Ivory and PowderBlue. a records what the previous row received. It takes
    ''' any grid, and the delete handler also uses it on DataGridView1.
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
    ''' Re-running the search makes a new mprime choice filter the current term's results at once.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Call Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Sets the tick in column 0 of rows 0 through dr12 to match CheckBox2. lap_datagridveiw2 runs
    ''' first so dr12 reflects the rows now filled; on an empty grid dr12 is -1 and nothing changes.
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

    ' ---- Handlers and routines as in its mirror Form177 (entry invoice). ----

    Dim code_materil As String

    ''' <summary>
    ''' Logs the exit in libraa21, as Form177 does for entry invoices.
    ''' </summary>
    Private Sub Form217_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The exit record pairs Arabic and English action text. It stamps the date as yyyy/MM/dd
        ' plus 12-hour and 24-hour times, with an empty bill number. Any failure is swallowed, so
        ' logging never stops the form from closing.
        Try
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فاتورة اخراج", "Output invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the opened issue invoice after confirmation, as Form177 deletes entry invoices:
    ''' drarador39 rows of kind i26, their ledger, stock and daily rows; the delete right is uc83,
    ''' next to this form's uc81 (add) and uc82 (edit).
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' When demo1 is 1, c_dem runs on drarador39 first. If it leaves tajw as "d",
            ' GroupBox23 is brought forward, ToolStripButton2 and ToolStripButton3 are disabled,
            ' and nothing is logged or deleted.
            If demo1 = 1 Then
                c_dem("drarador39")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()

                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripButton2.Enabled = False
                    Exit Sub
                End If
            End If
            ' Only users with uc83 = 1 may delete, and only after they confirm with OK.
            If uc83 = 1 Then
                ' Any answer other than OK stops here, before anything is logged or deleted.
                If MessageBox.Show("هل تريد حذف هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Question,
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                    Exit Sub
                End If
                ' The Finally block restores the cursor and zeroes ProgressBar1 on every path,
                ' including the early Exit Sub when no rows are found.
                Me.Cursor = Cursors.WaitCursor
                ' The delete is logged with the bill number before the lookup, so an entry is
                ' written even when no drarador39 row turns up.
                Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "فاتورة اخراج", "Output invoice", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

                ' Finds every drarador39 row for this bill number and old_orderz. Values from the
                ' last row supply the related tables for the deletes that follow.
                strSQL89 = "select * from drarador39 where taa01 = @taa01 and taa35 = @taa35"
                data_adapter89 = New SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(now_number_bill))
                ' Concatenating with "" passes old_orderz as a string, and an unset value as an
                ' empty string.
                data_adapter89.SelectCommand.Parameters.AddWithValue("@taa35", "" & old_orderz)
                data_set89 = New DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1

                ' With no matching rows the handler leaves quietly: no message, and the form is
                ' not reset.
                If kk89 < 0 Then
                    Exit Sub
                End If
                data_row89 = data_set89.Tables(0).Rows(kk89)
                Dim Taa38 As String = Modify_table(data_row89.Item("taa38"))
                Taa38 = Modify_table(Taa38)
                Taa38 = Modify_table(Taa38)
                ' Delet_record90 receives the table named by taa38 together with the bill number,
                ' the kind "i26" and the last row's taa29. The same call then repeats for the
                ' table named by taa39.
                Delet_record90(Taa38, "bnumber", now_number_bill, "acunt7", "i26", "acunt11", data_row89.Item("taa29"))

                Dim Ta38 As String = Modify_table(data_row89.Item("taa39"))
                Ta38 = Modify_table(Ta38)
                Ta38 = Modify_table(Ta38)
                Delet_record90(Ta38, "bnumber", now_number_bill, "acunt7", "i26", "acunt11", data_row89.Item("taa29"))
                ' Each drarador39 row names, through taa02, the table holding that line's records.
                ' The progress bar advances once per row.
                For ty = 0 To kk89
                    data_row89 = data_set89.Tables(0).Rows(ty)
                    Dim al As String
                    ' Get_t takes the table name for this line from taa02.
                    al = Get_t(data_row89.Item("taa02"), 3)
                    ' Sppr(ty, kk89) sets ppr, which becomes the bar position for row ty out of
                    ' kk89.
                    Sppr(ty, kk89)
                    ProgressBar1.Value = ppr
                    delet_record89(al, "bnumber", now_number_bill, "mat11", "i26")
                Next
                ' Daily rows are matched by daily8 = bill number and daily7 = "i26", after all
                ' line tables are done.
                delet_record89("daily", "daily8", now_number_bill, "daily7", "i26")
                ' The invoice rows in drarador39 are deleted last. If an earlier delete fails, they
                ' remain, and the lookup above can still find the invoice.
                delet_record89("drarador39", "taa01", Modify_num(now_number_bill), "taa36", "i26")
                ' From here the form is set back to an empty invoice: the bill number stays in
                ' ToolStripTextBox1, both dates become now, the total labels read 0 and the two
                ' combo boxes are cleared.
                ToolStripTextBox1.Text = now_number_bill
                now_number_bill = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
                TextBox7.Text = ""
                TextBox3.Text = ""
                Label47.Text = "0"
                Label2.Text = "0"
                Label3.Text = "0"
                ToolStripComboBox2.Text = ""
                ToolStripComboBox4.Text = ""
                coloring_rows_DataGridView1(DataGridView1)
                cler_datagrid()
                ' With no invoice loaded, delete, print and the preview button are disabled.
                ToolStripButton3.Enabled = False
                ToolStripSplitButton3.Enabled = False
                ToolStripButton10.Enabled = False
                DomainUpDown1.Text = 1
                MsgBox("تمت عملية الحذف بنجاح", MsgBoxStyle.MsgBoxRight, "تنبيه")
            Else
                ' A user whose uc83 is not 1 gets only this message, and no log entry is written.
                MsgBox("عذراً لاتملك صلاحية حذف هذه الفاتورة", MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4129")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub

    ''' <summary>
    ''' Adds the ticked items of the search panel as lines, as Form177 does; an issue line is priced
    ''' at the item's average cost (get_mmed), as this form prices typed lines.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Ticked rows are copied in order. The first fills the line at mow_data1_row, and each
        ' later one first moves mow_data1_row down one line. halh stays 0 until the first ticked
        ' row has been handled.
        Try
            Me.Cursor = Cursors.WaitCursor
            ' EndEdit commits a tick still in edit mode, so a box clicked just before the button
            ' is read as ticked.
            DataGridView2.EndEdit()
            ' dr12 must be current here, because it is the loop's upper bound.
            lap_datagridveiw2()
            halh = 0
            For y = 0 To dr12
                If DataGridView2.Item(0, y).Value = True Then
                    If halh = 0 Then
                        Dim cmb001 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        Dim cmb002 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        Dim cmb003 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        Dim cmb004 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")
                        code_materil = DataGridView2.Rows(y).Cells("Column54").Value
                        ' An empty code on the first ticked row sets halh and skips it. The
                        ' current line stays as it was, and the next ticked row goes to the
                        ' following line.
                        If code_materil = "" Then
                            halh = 1
                            GoTo aze
                        End If
                        Strsql11 = "select * from treetable1 where mnumber = @mnumber "
                        data_adapter11 = New SqlClient.SqlDataAdapter(Strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", code_materil)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        ' kk11 = 0 means exactly one item row was found. No match, or several,
                        ' leaves the line unfilled, but halh is still set, so the next ticked row
                        ' moves on.
                        If kk11 = 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ((data_row11.Item("mname")))
                            DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                            ' A quantity that is empty, zero, negative or exactly 1 becomes 1; a
                            ' larger quantity already typed is kept. Val("") is 0, so an empty
                            ' cell becomes 1.
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                            End If
                            If Val(DataGridView1.Rows(mow_data1_row).Cells("Column27").Value) <= 1 Then
                                DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = 1
                            End If
                            ' Both unit lists are cleared first, so units of the line's previous
                            ' item never remain selectable.
                            cmb001.Items.Clear()
                            cmb001.Items.Add(data_row11.Item("unite1"))
                            cmb001.Items.Add(data_row11.Item("unite2"))
                            cmb001.Items.Add(data_row11.Item("unite3"))
                            ' The first unit is selected.
                            cmb001.Value = (data_row11.Item("unite1"))

                            cmb002.Items.Clear()
                            cmb002.Items.Add(data_row11.Item("trem25"))
                            cmb002.Items.Add(data_row11.Item("trem28"))
                            cmb002.Items.Add(data_row11.Item("trem29"))
                            cmb002.Value = (data_row11.Item("trem25"))

                            ' Column7 takes the price from get_mmed(code, datese, 2), and Column8
                            ' is price × quantity: 2.5 × 4 gives 10.
                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = get_mmed(DataGridView1.Rows(mow_data1_row).Cells("Column1").Value, datese, 2)
                            DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) * Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value)
                            DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                            ' Column27 becomes trem27 × quantity, replacing the 1 set above:
                            ' trem27 = 12 and quantity 3 give 36.
                            unit_2 = Val(data_row11.Item("trem27"))
                            DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                            DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = (data_row11.Item("trem8"))
                            DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = (data_row11.Item("trem26"))

                        End If
                        halh = 1
aze:
                    Else
                        ' Each later ticked row advances mow_data1_row before its code is read. So
                        ' a row with an empty code, or without exactly one match, still uses up a
                        ' line and leaves it unchanged.
                        mow_data1_row = mow_data1_row + 1

                        Dim cmb001 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column4")
                        Dim cmb002 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column19")
                        Dim cmb003 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column11")
                        Dim cmb004 As DataGridViewComboBoxCell = DataGridView1.Rows(mow_data1_row).Cells("Column18")

                        code_materil = DataGridView2.Rows(y).Cells("Column54").Value
                        If code_materil <> "" Then

                            Strsql11 = "select * from treetable1 where mnumber = @mnumber "

                            data_adapter11 = New SqlClient.SqlDataAdapter(Strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", code_materil)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1")
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column27").Value) <= 1 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = 1
                                End If

                                cmb001.Items.Clear()
                                cmb001.Items.Add(data_row11.Item("unite1"))
                                cmb001.Items.Add(data_row11.Item("unite2"))
                                cmb001.Items.Add(data_row11.Item("unite3"))
                                cmb001.Value = (data_row11.Item("unite1"))

                                cmb002.Items.Clear()
                                cmb002.Items.Add(data_row11.Item("trem25"))
                                cmb002.Items.Add(data_row11.Item("trem28"))
                                cmb002.Items.Add(data_row11.Item("trem29"))
                                cmb002.Value = (data_row11.Item("trem25"))

                                ' This uses the same pricing as the first ticked row: average cost
                                ' from get_mmed times quantity, and Column27 from trem27 times
                                ' quantity.
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = get_mmed(DataGridView1.Rows(mow_data1_row).Cells("Column1").Value, datese, 2)
                                DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) * Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = ComboBox2.Text
                                unit_2 = Val(data_row11.Item("trem27"))
                                DataGridView1.Rows(mow_data1_row).Cells("Column27").Value = unit_2 * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column28").Value = (data_row11.Item("trem8"))
                                DataGridView1.Rows(mow_data1_row).Cells("Column29").Value = (data_row11.Item("trem26"))

                            End If

                        End If
aza:
                    End If

                End If
            Next
            ' With CheckBox1 ticked, the panel closes after one add and focus goes to the last
            ' filled line. Otherwise the panel stays open, and mow_data1_row moves one line on so
            ' the next add starts on a fresh line.
            If CheckBox1.Checked = True Then
                Panel3.Visible = False
                CheckBox2.Checked = False
                TextBox10.Text = ""

                DataGridView2.Rows.Clear()
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()

                ' The current cell becomes Column12 if it is shown, else Column13, else Column3.
                If Column12.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible = False And Column13.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")
                ElseIf Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                End If
                ref()

                uu = 15
                ' After ref(), when Column12 and Column13 are both hidden and Column1 or Column2
                ' is shown, Column3 is made current and selected again.
                If Column1.Visible = True And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
                End If
            Else
                mow_data1_row = mow_data1_row + 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2190")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes the search panel without adding; as in Form177.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The current line's code and name are blanked and lap1 returns to 0. Focus goes to
        ' Column2 when it is shown, else to Column1; with both hidden the current cell is left as
        ' it is.
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        TextBox10.Text = ""
        If Column1.Visible = False And Column2.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        ElseIf Column2.Visible = False And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
        ElseIf Column2.Visible = True And Column1.Visible = True Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        End If
    End Sub

    ''' <summary>
    ''' dr12 becomes the number of filled search rows less one; as in Form177.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            ' dr12 starts at -1, so an empty grid gives -1 and loops from 0 to dr12 do nothing.
            ' Three filled rows give dr12 = 2.
            dr12 = -1
            For io As Integer = 0 To 10000000
                ' CStr of an empty cell is "", so rows with no value in column 1 are not counted.
                ' The loop ends when Rows(io) passes the last row and throws, and the empty Catch
                ' keeps the count reached so far.
                If CStr(DataGridView2.Rows(io).Cells(1).Value) <> "" Then
                    dr12 = dr12 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This invoice has no direct-print layout (no PrintDocument), so the main print button
    ''' prints through the preview that ToolStripButton10 builds.
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        ToolStripButton10_Click(sender, e)
    End Sub
End Class
