''' <summary>
''' Searches the libraa31 table and shows the matching rows in a grid, filtered by a date range on
''' taa06 and by several text fields and combo boxes; the Arabic item "عرض الكل" ("show all") in a
''' combo box means that filter is left out. TextBox2 and TextBox21 give type-ahead lookups: a
''' contains-search on taa09 fills ListBox2 or ListView2, and picking an entry writes a value back
''' into TextBox2 or TextBox1. The grid is filled only by Process1_Exited, which is reached from the
''' toolbar button, the form load, country changes, a single-match lookup and Process1's exit. After
''' each fill and each sort, rows are striped and numbered. Mouse-up on the grid stores the current
''' row's serial in mhm and its taa09 in i_kode, and the double-click and menu handlers pass these
''' on through ff261_lode to Form261.
''' </summary>
Public Class Form206
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim item As ListViewItem
    ''' <summary>
    ''' kk2 holds a result count minus one throughout the class, so -1 means no rows, 0 means
    ''' exactly one and anything larger means several.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim strtdate As String
    Dim enddate As String
    ''' <summary>
    ''' Holds the taa09 value of the grid row under the last mouse-up, and is copied into ff261_lode
    ''' on a cell double-click.
    ''' </summary>
    Public i_kode As String
    ''' <summary>
    ''' Holds the serial column of the grid row under the last mouse-up, and is passed to Form261
    ''' through ff261_lode.
    ''' </summary>
    Public mhm As String
    ''' <summary>
    ''' Re-entrancy guard for the grid fill; the fill loop calls Application.DoEvents, so without
    ''' this flag another event could start a second fill while rows are still being written.
    ''' </summary>
    Dim filling As Boolean

    ''' <summary>
    ''' Settles TextBox2 when focus leaves it: too-short input is discarded, and otherwise an exact
    ''' lookup on taa09 is followed by a contains-search that decides between clearing the box,
    ''' accepting the single match and searching, or showing a pick list.
    ''' </summary>
    Private Sub TextBox2_Leave(sender As Object, e As EventArgs) Handles TextBox2.Leave
        Try

            ListBox2.Items.Clear()
            Dim OK As String = TextBox2.Text.Trim

            If OK = "" Then
                ListBox2.Visible = False
                Exit Sub

            End If
            ' Input of four characters or fewer is wiped, so a leave never keeps a short fragment;
            ' TextBox_TextChanged applies the same five-character minimum without clearing.
            If OK.Length <= 4 Then
                TextBox2.Text = ""
                ListBox2.Visible = False
                Exit Sub

            End If
            strSQL2 = "select * from libraa31 where taa09 =@name "

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", OK)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exactly one exact match means the text already names a record, so the list is hidden
            ' and no search runs; no rows or several exact rows fall through to the
            ' contains-search.
            If kk2 = 0 Then


                ListBox2.Visible = False
                Exit Sub

            End If


            strSQL2 = "select * from libraa31 where taa09 like '%' + @name + '%'"


            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", OK)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' No partial match at all: the box is refocused and emptied, and the emptying
            ' re-enters TextBox2_TextChanged, which hides the list again through its empty-text
            ' check.
            If kk2 < 0 Then
                TextBox2.Focus()
                TextBox2.SelectAll()
                ListBox2.Visible = False
                TextBox2.Text = ""
                Exit Sub
            End If
            ' A single partial match is taken as the intended value; for example typing "abcde"
            ' when one taa09 contains it replaces the text with the full value and immediately
            ' runs the grid fill.
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                TextBox2.Text = data_row2("taa09")
                ListBox2.Visible = False
                ToolStripButton1_Click(sender, e)
                Exit Sub
            End If
            ' Several partial matches are listed and focus moves to the list, whose Enter handler
            ' preselects the first item.
            If kk2 > 0 Then
                Dim i As Integer
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("taa09"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
                ListBox2.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5054")
        End Try
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Live suggestions while typing into TextBox2; unlike the Leave handler it never clears the
    ''' text or moves focus to the list, and it stays quiet until at least five trimmed characters
    ''' are present.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

        Try

            Dim OK As String = TextBox2.Text.Trim
            ListBox2.Items.Clear()

            If OK = "" Then
                ListBox2.Visible = False
                Exit Sub

            End If

            If OK.Length <= 4 Then
                ListBox2.Visible = False
                Exit Sub
            End If


            strSQL2 = "select * from libraa31 where taa09 =@name "

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", OK)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Any exact match, even several rows, hides the list, so choosing an item from the
            ' list (which writes the exact value back into the box) closes the list through this
            ' path.
            If kk2 >= 0 Then


                ListBox2.Visible = False
                Exit Sub

            End If


            strSQL2 = "select * from libraa31 where taa09 like '%' + @name + '%' "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", OK)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no matches the caret is put back at the end of the text with nothing selected,
            ' so the user can keep typing where they were.
            If kk2 < 0 Then
                ListBox2.Visible = False
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
                TextBox2.SelectionLength = 0

                Exit Sub
            End If

            If kk2 >= 0 Then


                Dim i As Integer
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox2.Items.Add(data_row2("taa09"))
                Next
                ListBox2.Visible = True
                ListBox2.BringToFront()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5052")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen entry into TextBox2; this raises TextChanged, which finds an exact match
    ''' and hides the list, but no grid fill is started here.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Try

            TextBox2.Text = ListBox2.SelectedItem
            ListBox2.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5053")
        End Try
    End Sub
    ''' <summary>
    ''' Opens a new Form261 instance after publishing the current serial through the shared
    ''' ff261_lode; any error here is swallowed without a message.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Try
            ff261_lode = mhm
            Dim v As Form261 = New Form261
            v.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name this handles DataGridView2; a Nothing mhm compares equal to "" in Visual
    ''' Basic, so both unset and blank serials skip opening Form261.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        If mhm <> "" Then
            ff261_lode = mhm
            ToolStripMenuItem3_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' One of two handlers on DataGridView2.MouseUp; this one records the serial from Column25 of
    ''' the current row into mhm, and the other records taa09 into i_kode.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Try
            If DataGridView2.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim nn As Integer
            Dim rr As Integer
            Try
                nn = DataGridView2.CurrentCell.ColumnIndex
                ' The row index is converted to a string and implicitly back to an Integer; with
                ' no current row the access throws and the handler exits quietly.
                rr = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm = DataGridView2.Rows(rr).Cells("Column25").Value
            Catch ex As Exception
                Exit Sub
            End Try
            If mhm = "" Then
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5697")
        End Try
    End Sub
    ''' <summary>
    ''' Entering the list always selects the first item, and when there is only one entry it is
    ''' accepted at once and the list is hidden.
    ''' </summary>
    Private Sub ListBox2_Enter(sender As Object, e As EventArgs) Handles ListBox2.Enter
        If ListBox2.Items.Count >= 1 Then
            ListBox2.SetSelected(0, True)
            If ListBox2.Items.Count = 1 Then
                ListBox2.SetSelected(0, True)
                ListBox2.Visible = False
                TextBox2.Text = ListBox2.SelectedItem
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter (13) behaves like a double-click and accepts the selection; Escape (27) hides the list
    ''' and returns to TextBox2 with its text selected.
    ''' </summary>
    Private Sub ListBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListBox2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListBox2.Visible = False
            TextBox2.Focus()
            TextBox2.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The toolbar search button and the other callers all go through the same fill routine in
    ''' Process1_Exited.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Process1_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' Rebuilds the grid: picks one of several query texts from the filter controls, binds every
    ''' parameter, fills the rows with a progress bar, then sorts, stripes and numbers them; the
    ''' filling flag and the Finally block keep one fill at a time and restore the cursor, progress
    ''' bar and flag even on error.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        If filling Then
            Exit Sub
        End If
        filling = True
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Both dates are concatenated into the query as yyyy/MM/dd text and compared with >=
            ' and <=, so the range includes both the start and end day values as given.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")


            Dim strcountry As String = ""
            Dim Iij As Integer = -1
            DataGridView2.Rows.Clear()
            ' A name in TextBox2 (matched on taa09) overrides every other filter except the taa22
            ' combo; TextBox1 and the other combos are only looked at when TextBox2 is empty.
            If Me.TextBox2.Text <> "" Then
                If ComboBoxEx4.Text = "عرض الكل" Then
                    strSQL2 = "select * from libraa31 where taa09 =@taa09 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                Else
                    strSQL2 = "select * from libraa31 where taa09 =@taa09 and taa22 =@taa22 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                End If
            Else


                ' With a taa02 value in TextBox1, ComboBoxEx3 (taa14) is only applied when
                ' ComboBoxEx4 (taa22) is also set; ComboBoxEx1 and ComboBoxEx2 are ignored in this
                ' branch.
                If Me.TextBox1.Text <> "" Then
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa02 =@taa02 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        If ComboBoxEx3.Text = "عرض الكل" Then
                            strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa02 =@taa02 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                        Else
                            strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa14 =@taa14 and taa02 =@taa02 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                        End If

                    End If


                ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                ElseIf TextBox1.Text = "" And ComboBoxEx1.Text <> "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then

                    ' The country name picked in ComboBoxEx1 becomes a one-letter taa02 prefix,
                    ' for example "سورية" (Syria) gives "B" and the query then matches taa02 like
                    ' 'B%'; text that matches none of the five names is used as the prefix
                    ' unchanged.
                    strcountry = Me.ComboBoxEx1.Text.Trim
                    If ComboBoxEx1.Text.Trim = "السعودية" Then
                        strcountry = "A"
                    ElseIf ComboBoxEx1.Text.Trim = "سورية" Then
                        strcountry = "B"
                    ElseIf ComboBoxEx1.Text.Trim = "مصر" Then
                        strcountry = "C"
                    ElseIf ComboBoxEx1.Text.Trim = "الامارات" Then
                        strcountry = "D"
                    ElseIf ComboBoxEx1.Text.Trim = "الأردن" Then
                        strcountry = "E"
                    End If
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa02 like @country + '%' and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa02 like @country + '%' and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                ElseIf TextBox1.Text = "" And ComboBoxEx1.Text <> "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text <> "عرض الكل" Then
                    strcountry = Me.ComboBoxEx1.Text.Trim
                    If ComboBoxEx1.Text.Trim = "السعودية" Then
                        strcountry = "A"
                    ElseIf ComboBoxEx1.Text.Trim = "سورية" Then
                        strcountry = "B"
                    ElseIf ComboBoxEx1.Text.Trim = "مصر" Then
                        strcountry = "C"
                    ElseIf ComboBoxEx1.Text.Trim = "الامارات" Then
                        strcountry = "D"
                    ElseIf ComboBoxEx1.Text.Trim = "الأردن" Then
                        strcountry = "E"
                    End If
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa14 =@taa14 and taa02 like @country + '%' and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa14 =@taa14 and taa02 like @country + '%' and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text <> "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa16 =@taa16 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa16 =@taa16 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text <> "عرض الكل" Then
                    ' Only one of the country, taa16 or taa14 filters is handled alone, plus
                    ' country with taa14; any other mix of these combos reaches the Else below,
                    ' which filters only by date and taa22.
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa14 =@taa14 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa14 =@taa14 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                Else
                    If ComboBoxEx4.Text = "عرض الكل" Then
                        strSQL2 = "select * from libraa31 where taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    Else
                        strSQL2 = "select * from libraa31 where taa22 =@taa22 and taa06 >='" + strtdate + "' and taa06 <='" + enddate + "' order by taa06 DESC,taa15 DESC"
                    End If
                End If
            End If
            ' All parameters are always added. Query texts that don't name one leave it unused.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' Every parameter is bound even when the chosen query text does not mention it; @taa22
            ' is the only one bound without trimming.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa09", TextBox2.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa02", TextBox1.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa22", ComboBoxEx4.Text)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa14", ComboBoxEx3.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa16", ComboBoxEx2.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@country", strcountry)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ' All rows are added in one call before filling, so Iij, which starts at -1 and is
                ' incremented once per pass, always equals ik and addresses an existing row.
                Me.DataGridView2.Rows.Add(kk2 + 1)
                Dim ik As Integer
                For ik = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ik)
                    Iij = Iij + 1

                    DataGridView2.Rows(Iij).Cells("Column20").Value = data_row2("taa22")
                    DataGridView2.Rows(Iij).Cells("Column5").Value = data_row2("taa06")
                    DataGridView2.Rows(Iij).Cells("Column18").Value = data_row2("taa15")
                    DataGridView2.Rows(Iij).Cells("Column6").Value = data_row2("taa07")
                    DataGridView2.Rows(Iij).Cells("Column19").Value = data_row2("taa21")
                    DataGridView2.Rows(Iij).Cells("Column1").Value = data_row2("taa02")
                    DataGridView2.Rows(Iij).Cells("Column13").Value = data_row2("taa16")
                    DataGridView2.Rows(Iij).Cells("Column7").Value = data_row2("taa08")
                    DataGridView2.Rows(Iij).Cells("Column8").Value = data_row2("taa09")
                    DataGridView2.Rows(Iij).Cells("Column2").Value = data_row2("taa03")
                    DataGridView2.Rows(Iij).Cells("Column3").Value = data_row2("taa04")
                    DataGridView2.Rows(Iij).Cells("Column4").Value = data_row2("taa05")
                    DataGridView2.Rows(Iij).Cells("Column10").Value = data_row2("taa11")
                    DataGridView2.Rows(Iij).Cells("Column22").Value = data_row2("taa25")
                    DataGridView2.Rows(Iij).Cells("Column12").Value = data_row2("taa14")
                    'taa27
                    If data_row2("taa14") = "SQLEXPRESS" Or data_row2("taa14") = "Server" Then
                        DataGridView2.Rows(Iij).Cells("Column23").Value = ""
                    Else
                        If data_row2("taa27") = "" Then
                            DataGridView2.Rows(Iij).Cells("Column23").Value = ""
                        ElseIf data_row2("taa27") = "cl1" Then
                            DataGridView2.Rows(Iij).Cells("Column23").Value = "Cloud 1"
                        ElseIf data_row2("taa27") = "cl2" Then
                            DataGridView2.Rows(Iij).Cells("Column23").Value = "Cloud 2"
                        ElseIf data_row2("taa27") = "on1" Then
                            DataGridView2.Rows(Iij).Cells("Column23").Value = "ONLINE 1"
                        ElseIf data_row2("taa27") = "on2" Then
                            DataGridView2.Rows(Iij).Cells("Column23").Value = "ONLINE 2"
                        End If
                    End If

                    DataGridView2.Rows(Iij).Cells("Column9").Value = data_row2("taa10")
                    DataGridView2.Rows(Iij).Cells("Column11").Value = data_row2("taa13")
                    DataGridView2.Rows(Iij).Cells("Column14").Value = data_row2("taa17")
                    DataGridView2.Rows(Iij).Cells("Column26").Value = data_row2("taa30")
                    DataGridView2.Rows(Iij).Cells("Column27").Value = data_row2("taa31")
                    DataGridView2.Rows(Iij).Cells("Column15").Value = data_row2("taa18")
                    DataGridView2.Rows(Iij).Cells("Column16").Value = data_row2("taa19")
                    DataGridView2.Rows(Iij).Cells("Column17").Value = data_row2("taa20")
                    ' The taa23 value "open97" is shown as a blank cell; every other value is
                    ' shown as stored.
                    If data_row2("taa23") = "open97" Then
                        DataGridView2.Rows(Iij).Cells("Column21").Value = ""
                    Else
                        DataGridView2.Rows(Iij).Cells("Column21").Value = data_row2("taa23")
                    End If
                    DataGridView2.Rows(Iij).Cells("Column24").Value = data_row2("taa29")
                    DataGridView2.Rows(Iij).Cells("Column25").Value = data_row2("serial")

                    ' Sppr is given the current index and the last index, and ppr is read right
                    ' after to drive the progress bar; DoEvents lets the bar repaint during long
                    ' fills.
                    Sppr(ik, kk2)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next

            End If
            ' The grid is re-sorted by Column18 (taa15) descending, which replaces the
            ' taa06-then-taa15 order from the query, and striping and numbering run after the sort
            ' so they follow the final row order.
            DataGridView2.Sort(DataGridView2.Columns("Column18"), System.ComponentModel.ListSortDirection.Descending)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4134")
        Finally
            Me.Cursor = Cursors.Default

            ProgressBar1.Value = 0
            filling = False

        End Try
    End Sub

    ''' <summary>
    ''' Type-ahead for TextBox21 that searches taa09 through the CSLSD connection instead of CSUD,
    ''' starting from two trimmed characters, and lists each match with its taa02 value as a second
    ''' column.
    ''' </summary>
    Private Sub TextBox21_TextChanged(sender As Object, e As EventArgs) Handles TextBox21.TextChanged
        Try
            ListView2.Items.Clear()
            Dim OK As String = TextBox21.Text.Trim
            If OK.Length <= 1 Then

                ListView2.Visible = False
                Exit Sub
            End If


            strSQL2 = "select * from libraa31 where taa09 like '%' + @name + '%' "


            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSLSD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name", OK)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
                Exit Sub
            End If




            If kk2 >= 0 Then

                Dim i As Integer
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    item = ListView2.Items.Add(data_row2("taa09"))

                    item.SubItems.Add(data_row2("taa02"))

                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' Striping starts with LemonChiffon on the first item and alternates with White, so
            ' even positions are LemonChiffon and odd ones White; errors while coloring are
            ' ignored.
            Dim jk As Integer = 1
            Try

                Dim ii As Integer
                For ii = 0 To ListView2.Items.Count - 1
                    If jk = 1 Then
                        ListView2.Items(ii).BackColor = Color.LemonChiffon
                        jk = 2
                    ElseIf jk = 2 Then
                        ListView2.Items(ii).BackColor = Color.White
                        jk = 1
                    End If
                Next
                jk = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4770")
        End Try
    End Sub
    ''' <summary>
    ''' When several items are selected the loop leaves the last one's values in e_kk and e_nm; only
    ''' the taa02 value is used, written into TextBox1 for the grid filter.
    ''' </summary>
    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim e_kk As String
            Dim e_nm As String
            For Each item As ListViewItem In ListView2.SelectedItems
                e_kk = item.SubItems(0).Text.Trim
                e_nm = item.SubItems(1).Text.Trim
            Next
            TextBox1.Text = e_nm
            ListView2.Visible = False
            ' Clearing TextBox21 re-enters its TextChanged handler, which empties and hides
            ' ListView2 because the text is now shorter than two characters.
            TextBox21.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4771")
        End Try
    End Sub

    ''' <summary>
    ''' Preselects the first entry on entry so that pressing Enter right away accepts it through the
    ''' KeyPress handler.
    ''' </summary>
    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        If ListView2.Items.Count >= 1 Then
            ListView2.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        If e.KeyChar = Chr(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox21.Focus()
            TextBox21.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' Escape in the search box empties it and hides the suggestion list while keeping focus in the
    ''' box.
    ''' </summary>
    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        Try
            If e.KeyChar = Chr(27) Then
                ListView2.Visible = False
                TextBox21.Text = ""
                TextBox21.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4772")
        End Try
    End Sub
    ''' <summary>
    ''' Both date pickers start at the current moment, so the first search covers only today, and
    ''' all four combos start on "show all" before the initial fill runs.
    ''' </summary>
    Private Sub Form206_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        Me.DateTimePicker1.Value = Now
        Me.DateTimePicker2.Value = Now


        ' The first item is the "show all" choice and the five country names that follow are
        ' exactly those Process1_Exited turns into taa02 prefixes A to E.
        ComboBoxEx1.Items.Clear()
        ComboBoxEx1.Items.Add("عرض الكل")
        ComboBoxEx1.Items.Add("السعودية")
        ComboBoxEx1.Items.Add("سورية")
        ComboBoxEx1.Items.Add("مصر")
        ComboBoxEx1.Items.Add("الامارات")
        ComboBoxEx1.Items.Add("الأردن")
        ComboBoxEx1.Text = "عرض الكل"

        Me.ComboBoxEx2.Text = "عرض الكل"
        Me.ComboBoxEx3.Text = "عرض الكل"
        Me.ComboBoxEx4.Text = "عرض الكل"
        ToolStripButton1_Click(sender, e)


    End Sub
    ''' <summary>
    ''' Any sort, whether by the user or by the fill routine, re-stripes and renumbers so colors and
    ''' row numbers follow the new order.
    ''' </summary>
    Private Sub DataGridView2_Sorted(sender As Object, e As EventArgs) Handles DataGridView2.Sorted
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)

    End Sub


    ''' <summary>
    ''' Alternates row colors through the sdgv toggle, starting Lavender at row 0, so even rows are
    ''' Lavender and odd rows Ivory; for four rows the colors are Lavender, Ivory, Lavender, Ivory.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim sdgv As Integer
        Try
            Dim ssdgv As Integer
            Dim kdgv As Integer = dgv.Rows.Count - 1
            For ssdgv = 0 To kdgv
                If ssdgv = 0 Then
                    dgv.Rows(ssdgv).DefaultCellStyle.BackColor = Color.Lavender
                    sdgv = 1

                ElseIf sdgv = 1 Then
                    dgv.Rows(ssdgv).DefaultCellStyle.BackColor = Color.Ivory
                    sdgv = 0
                Else
                    dgv.Rows(ssdgv).DefaultCellStyle.BackColor = Color.Lavender
                    sdgv = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' Writes 1-based numbers into the row headers in display order, skipping the new-row
    ''' placeholder, and widens the header column to 75 pixels to fit them.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 75
            Dim iCnt As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If row.IsNewRow = False Then
                    row.HeaderCell.Value = iCnt.ToString()
                    iCnt += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try

    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        ToolStripButton1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Moves only the end date to now; no grid fill is started here.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now()
    End Sub

    ''' <summary>
    ''' Steps the start date forward by one day and sets the end date to the same value, giving a
    ''' one-day window; Button2 below steps back the same way.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Resets the start date to the shared ffdate value, leaving the end date alone.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DateTimePicker1.Value = ffdate
    End Sub

    ''' <summary>
    ''' Publishes the taa09 value stored by the latest mouse-up in i_kode;
    ''' DataGridView1_MouseDoubleClick on the same grid writes mhm into ff261_lode as well.
    ''' </summary>
    Private Sub DataGridView2_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseDoubleClick
        ff261_lode = i_kode
    End Sub

    ''' <summary>
    ''' Second handler on DataGridView2.MouseUp; it stores the current row's taa09 from Column8 in
    ''' i_kode, and a missing current row or empty cell leaves i_kode as it was.
    ''' </summary>
    Private Sub DataGridView2_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Try
            If DataGridView2.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim nn As Integer
            Dim rr As Integer
            Try
                nn = DataGridView2.CurrentCell.ColumnIndex
                rr = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                i_kode = DataGridView2.Rows(rr).Cells("Column8").Value.ToString
            Catch ex As Exception
                Exit Sub
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5506")
        End Try
    End Sub

End Class
