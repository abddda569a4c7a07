''' <summary>
''' Search screen for maintenance contracts. Every search empties the grid, refills it from drarador45
''' and rewrites the three counters: Label5 for open, Label7 for expired and Label8 for the total.
''' </summary>
Public Class Form210
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Color table handed to the ToolStrip renderer in Load.
    ''' </summary>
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

    ''' <summary>
    ''' Each kk holds the highest row index of its last fill, Rows.Count - 1. A value of -1 means
    ''' the query returned nothing, and the For 0 To kk loops then run zero times.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    ''' <summary>
    ''' Dates are kept as yyyy/MM/dd text. The fields are fixed width and zero padded in year,
    ''' month, day order, so plain string comparison ranks them in date order; for example, month 09
    ''' sorts before month 10.
    ''' </summary>
    Dim strtdate As String
    Dim enddate As String
    Dim now_date As String
    ''' <summary>
    ''' A picker used only to read the clock: each search sets it to Now and formats it into
    ''' now_date.
    ''' </summary>
    Dim dtq As New DateTimePicker
    ''' <summary>
    ''' Counts of expired and open rows in the current search. They are reset before each fill loop
    ''' that finds rows.
    ''' </summary>
    Dim c_end As Integer
    Dim c_open As Integer
    ''' <summary>
    ''' Grid index of the last row written by the open-only and expired-only branches. Starting at
    ''' -1 makes the first increment address row 0 after Rows.Clear.
    ''' </summary>
    Dim ioi1 As Integer = -1
    Dim ioi2 As Integer = -1

    Dim r1_n1 As String
    Dim r1_n2 As String
    ''' <summary>
    ''' Guard read by ToolStripButton1_Click. It stays 1 until Load has run to its end, so a search
    ''' requested before then returns at once.
    ''' </summary>
    Dim lod172 As Integer = 1
    ''' <summary>
    ''' taa01 of the row last released with the mouse, copied to mhm209 on double-click.
    ''' </summary>
    Dim mhm209_i As Integer
    ''' <summary>
    ''' Set while one filter handler blanks the other control, so the handler fired by that change
    ''' returns at once instead of clearing back.
    ''' </summary>
    Dim filter_clearing As Boolean

    ''' <summary>
    ''' Prepares the screen: styles the toolbar, shows 200 blank striped and numbered rows, fills
    ''' ComboBox1 with the distinct taa08 values, sets the default date range and then unlocks
    ''' searching.
    ''' </summary>
    Private Sub Form210_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(Me.mnuColoring)

            ToolStripLabel1.Text = comp_name

            ' The 200 empty rows give the striping and numbering something to draw on before any
            ' search.
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add(200)
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)

            ComboBox1.Items.Clear()
            ' Sorting by taa08 puts equal values next to each other, so the loop can drop
            ' duplicates by comparing each value with the previous one only.
            strSQL2 = "select * from drarador45 where taa24 = '1' order by taa08"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            ' Any failure here goes to the Catch, which shows the message and leaves lod172 at 1,
            ' so the search button and radio buttons stay inert.
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ' Trace: taa08 values A, A, B give the items blank, A, B. The leading blank entry
                ' lets the user choose no group.
                If i = 0 Then
                    r1_n1 = data_row2("taa08")
                    ComboBox1.Items.Add("")
                    ComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa08")
                    If r1_n1 <> r1_n2 Then
                        ComboBox1.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox1.Text = ""

            ' The range starts at ffdate and ends today.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now

            ' Clearing lod172 last means searching is possible only after every step above has
            ' succeeded.
            lod172 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4241")
        End Try

    End Sub

    ''' <summary>
    ''' Date-range search: fetches taa24 = '1' rows whose taa04 lies between the two pickers, keeps
    ''' rows according to the checked radio button, then rewrites the three counters.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If lod172 = 1 Then Exit Sub

            ' Both text filters are blanked first. Any handler these assignments fire returns
            ' early, because the text it reads is empty.
            TextBox1.Text = ""
            ComboBox1.Text = ""


            dtq.Value = Now()

            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            now_date = Format(dtq.Value, "yyyy/MM/dd")


            ' Rows.Clear also drops the previous row colors, which is why striping is applied
            ' again at the end.
            DataGridView1.Rows.Clear()

            ' Both bounds are inclusive and are sent as yyyy/MM/dd text parameters.
            strSQL1 = "select * from drarador45 where taa04 >= @strtdate and taa04 <= @enddate and taa24='1' order by taa04,taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index; zero rows gives -1 and takes the Else branch below.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                c_end = 0
                c_open = 0
                ' ioi1 and ioi2 restart at -1 on each search, so the filtered branches write from
                ' row 0.
                ioi1 = -1
                ioi2 = -1
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)


                    ' Open only: keeps rows whose end date taa27 is today or later. Inside this
                    ' branch the later now_date > taa27 test is never true, so every shown row is
                    ' green and only c_open grows.
                    If RadioButton1.Checked = True Then
                        If now_date <= data_row1("taa27") Then

                            DataGridView1.Rows.Add()
                            ioi1 = ioi1 + 1
                            DataGridView1.Rows(ioi1).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(ioi1).Cells("Column2").Value = data_row1("taa03")
                            DataGridView1.Rows(ioi1).Cells("Column3").Value = data_row1("taa04")
                            DataGridView1.Rows(ioi1).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(ioi1).Cells("Column6").Value = data_row1("taa07")
                            DataGridView1.Rows(ioi1).Cells("Column7").Value = data_row1("taa08")
                            DataGridView1.Rows(ioi1).Cells("Column8").Value = data_row1("taa09")
                            DataGridView1.Rows(ioi1).Cells("Column4").Value = data_row1("taa10")
                            DataGridView1.Rows(ioi1).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(ioi1).Cells("Column20").Value = data_row1("taa16")
                            DataGridView1.Rows(ioi1).Cells("Column11").Value = data_row1("taa12")
                            DataGridView1.Rows(ioi1).Cells("Column12").Value = data_row1("taa13")
                            DataGridView1.Rows(ioi1).Cells("Column13").Value = data_row1("taa14")

                            ' taa18 picks the period. A value of 1 shows the monthly label with
                            ' taa19, and 2 shows the weekly label with taa20. Any other value
                            ' leaves both cells empty.
                            If data_row1("taa18") = "1" Then
                                DataGridView1.Rows(ioi1).Cells("Column16").Value = "شهري"
                                DataGridView1.Rows(ioi1).Cells("Column17").Value = data_row1("taa19")
                            ElseIf data_row1("taa18") = "2" Then
                                DataGridView1.Rows(ioi1).Cells("Column16").Value = "اسبوعي"
                                DataGridView1.Rows(ioi1).Cells("Column17").Value = data_row1("taa20")
                            End If

                            DataGridView1.Rows(ioi1).Cells("Column18").Value = data_row1("taa27")

                            ' A contract whose taa27 equals today counts as open, because only a
                            ' strictly earlier end date counts as expired.
                            If now_date > data_row1("taa27") Then
                                c_end = c_end + 1
                                DataGridView1.Rows(ioi1).Cells("Column19").Value = "عقد منتهي"
                                DataGridView1.Rows(ioi1).DefaultCellStyle.ForeColor = Color.Red
                            Else
                                c_open = c_open + 1
                                DataGridView1.Rows(ioi1).Cells("Column19").Value = "عقد مفتوح"
                                DataGridView1.Rows(ioi1).DefaultCellStyle.ForeColor = Color.DarkGreen
                            End If
                        End If
                    ElseIf RadioButton2.Checked = True Then
                        ' Expired only: keeps rows with taa27 on or before today. A contract
                        ' ending today therefore appears here, but the test below still marks it
                        ' open and green.
                        Dim row_enddate As String = data_row1("taa27")
                        If now_date >= data_row1("taa27") Then

                            DataGridView1.Rows.Add()
                            ioi2 = ioi2 + 1
                            DataGridView1.Rows(ioi2).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(ioi2).Cells("Column2").Value = data_row1("taa03")
                            DataGridView1.Rows(ioi2).Cells("Column3").Value = data_row1("taa04")
                            DataGridView1.Rows(ioi2).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(ioi2).Cells("Column6").Value = data_row1("taa07")
                            DataGridView1.Rows(ioi2).Cells("Column7").Value = data_row1("taa08")
                            DataGridView1.Rows(ioi2).Cells("Column8").Value = data_row1("taa09")
                            DataGridView1.Rows(ioi2).Cells("Column4").Value = data_row1("taa10")
                            DataGridView1.Rows(ioi2).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(ioi2).Cells("Column20").Value = data_row1("taa16")
                            DataGridView1.Rows(ioi2).Cells("Column11").Value = data_row1("taa12")
                            DataGridView1.Rows(ioi2).Cells("Column12").Value = data_row1("taa13")
                            DataGridView1.Rows(ioi2).Cells("Column13").Value = data_row1("taa14")

                            If data_row1("taa18") = "1" Then
                                DataGridView1.Rows(ioi2).Cells("Column16").Value = "شهري"
                                DataGridView1.Rows(ioi2).Cells("Column17").Value = data_row1("taa19")
                            ElseIf data_row1("taa18") = "2" Then
                                DataGridView1.Rows(ioi2).Cells("Column16").Value = "اسبوعي"
                                DataGridView1.Rows(ioi2).Cells("Column17").Value = data_row1("taa20")
                            End If

                            DataGridView1.Rows(ioi2).Cells("Column18").Value = data_row1("taa27")

                            If now_date > data_row1("taa27") Then
                                c_end = c_end + 1
                                DataGridView1.Rows(ioi2).Cells("Column19").Value = "عقد منتهي"
                                DataGridView1.Rows(ioi2).DefaultCellStyle.ForeColor = Color.Red
                            Else
                                c_open = c_open + 1
                                DataGridView1.Rows(ioi2).Cells("Column19").Value = "عقد مفتوح"
                                DataGridView1.Rows(ioi2).DefaultCellStyle.ForeColor = Color.DarkGreen
                            End If
                        End If
                    ElseIf RadioButton3.Checked = True Then

                        ' All rows: every fetched row adds exactly one grid row, so the loop index
                        ' i addresses the row just added.
                        DataGridView1.Rows.Add()
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row1("taa01")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row1("taa03")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row1("taa04")
                        DataGridView1.Rows(i).Cells("Column5").Value = data_row1("taa06")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row1("taa07")
                        DataGridView1.Rows(i).Cells("Column7").Value = data_row1("taa08")
                        DataGridView1.Rows(i).Cells("Column8").Value = data_row1("taa09")
                        DataGridView1.Rows(i).Cells("Column4").Value = data_row1("taa10")
                        DataGridView1.Rows(i).Cells("Column9").Value = data_row1("taa15")
                        DataGridView1.Rows(i).Cells("Column20").Value = data_row1("taa16")
                        DataGridView1.Rows(i).Cells("Column11").Value = data_row1("taa12")
                        DataGridView1.Rows(i).Cells("Column12").Value = data_row1("taa13")
                        DataGridView1.Rows(i).Cells("Column13").Value = data_row1("taa14")

                        If data_row1("taa18") = "1" Then
                            DataGridView1.Rows(i).Cells("Column16").Value = "شهري"
                            DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa19")
                        ElseIf data_row1("taa18") = "2" Then
                            DataGridView1.Rows(i).Cells("Column16").Value = "اسبوعي"
                            DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa20")
                        End If

                        DataGridView1.Rows(i).Cells("Column18").Value = data_row1("taa27")

                        If now_date > data_row1("taa27") Then
                            c_end = c_end + 1
                            DataGridView1.Rows(i).Cells("Column19").Value = "عقد منتهي"
                            DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                        Else
                            c_open = c_open + 1
                            DataGridView1.Rows(i).Cells("Column19").Value = "عقد مفتوح"
                            DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGreen
                        End If


                    End If


                Next i
                ' Trace for RadioButton1 with 10 fetched rows: 3 end before today, 1 ends today
                ' and 6 end later. The grid shows 7 rows and c_open = 7, so Label5 = 7, Label7 =
                ' 10 - 7 = 3 and Label8 = 10. The counters cover the whole fetch, not just the
                ' shown rows.
                If RadioButton1.Checked = True Then
                    Label5.Text = c_open
                    Label7.Text = kk1 + 1 - c_open
                    Label8.Text = kk1 + 1

                ElseIf RadioButton2.Checked = True Then
                    ' The same 10 rows under RadioButton2: the grid shows 4 rows and c_end = 3. So
                    ' Label5 = 10 - 3 = 7, which includes the row ending today, Label7 = 3 and
                    ' Label8 = 10.
                    Label5.Text = kk1 + 1 - c_end
                    Label7.Text = c_end
                    Label8.Text = kk1 + 1
                ElseIf RadioButton3.Checked = True Then
                    ' Here both counters come straight from the loop, and together they add up to
                    ' kk1 + 1.
                    Label5.Text = c_open
                    Label7.Text = c_end
                    Label8.Text = kk1 + 1
                End If
            Else
                ' Empty result: all counters are zero and the blank 200-row sheet is shown again.
                Label5.Text = "0"
                Label7.Text = "0"
                Label8.Text = "0"
                DataGridView1.Rows.Add(200)
            End If

            ' Striping and numbering run after all the Add calls, so they also cover the rows
            ' added in this search.
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4240")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into each row header, skipping the new-row placeholder. The header
    ''' width is set on DataGridView1 whichever grid is passed.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim pp As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = pp.ToString
                    pp = pp + 1
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates back colors from row 0: even indexes get Lavender and odd indexes get Ivory. col
    ''' records the color given to the previous row, and row 0 always takes the first branch, which
    ''' sets it.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim col As Integer
        Try

            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    col = 1
                ElseIf col = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    col = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    col = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Publishes the id picked by the last MouseUp in mhm209, then opens a new Form209 without
    ''' waiting for it. MouseUp has already run after the first click of the double-click, so the id
    ''' belongs to the row under that click.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        mhm209 = mhm209_i
        Dim txtf As New Form209
        txtf.Show()
    End Sub

    ''' <summary>
    ''' Keeps taa01 from Column1 of the current row. Any failure, such as having no current cell, is
    ''' ignored, and mhm209_i keeps its last value.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            Dim colx As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim rp As Integer = DataGridView1.CurrentRow.Index.ToString
            mhm209_i = DataGridView1.Rows(rp).Cells("Column1").Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button that loses the check. The Checked test makes each
    ''' switch run one search, which passes through the same lod172 guard as the toolbar button.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Call ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            Call ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            Call ToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Free-text search over taa06, taa07 and taa09. It ignores the radio buttons, shows every
    ''' match and counts both open and expired contracts.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try

            ' Blanking ComboBox1 may raise its handler; filter_clearing makes that handler return
            ' instead of clearing TextBox1 in turn. The flag is reset before this handler goes on.
            If filter_clearing Then Exit Sub
            filter_clearing = True
            ComboBox1.Text = ""
            filter_clearing = False

            Dim dd As String = TextBox1.Text.Trim

            ' Fewer than two characters after trimming leaves the grid and counters from the last
            ' search untouched.
            If dd = "" Then Exit Sub
            If dd.Length < 2 Then Exit Sub

            dtq.Value = Now()

            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            now_date = Format(dtq.Value, "yyyy/MM/dd")


            DataGridView1.Rows.Clear()


            ' Matches the text anywhere in name (taa06), company (taa07) or mobile (taa09). This
            ' query does not use the date pickers. Passing the text as a parameter keeps
            ' characters like ' from breaking the query.
            strSQL1 = "select * from drarador45 where (taa06 like '%' + @dd + '%' or taa07 like '%' + @dd + '%' or taa09 like '%' + @dd + '%') and taa24='1' order by taa04,taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                c_end = 0
                c_open = 0
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    ' Each match adds one grid row, so i addresses the row just added.
                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row1("taa01")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row1("taa03")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row1("taa04")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row1("taa06")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row1("taa07")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row1("taa08")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row1("taa09")
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row1("taa10")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row1("taa15")
                    DataGridView1.Rows(i).Cells("Column20").Value = data_row1("taa16")
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row1("taa12")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row1("taa13")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row1("taa14")

                    If data_row1("taa18") = "1" Then
                        DataGridView1.Rows(i).Cells("Column16").Value = "شهري"
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa19")
                    ElseIf data_row1("taa18") = "2" Then
                        DataGridView1.Rows(i).Cells("Column16").Value = "اسبوعي"
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa20")
                    End If

                    DataGridView1.Rows(i).Cells("Column18").Value = data_row1("taa27")

                    If now_date > data_row1("taa27") Then
                        c_end = c_end + 1
                        DataGridView1.Rows(i).Cells("Column19").Value = "عقد منتهي"
                        DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        c_open = c_open + 1
                        DataGridView1.Rows(i).Cells("Column19").Value = "عقد مفتوح"
                        DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGreen
                    End If


                Next i
                ' Trace: 5 matches, 2 of them ending before today, give Label5 = 3, Label7 = 2 and
                ' Label8 = 5.
                Label5.Text = c_open
                Label7.Text = c_end
                Label8.Text = kk1 + 1
            Else
                Label5.Text = "0"
                Label7.Text = "0"
                Label8.Text = "0"
                DataGridView1.Rows.Add(200)
            End If

            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4242")
        End Try
    End Sub

    ''' <summary>
    ''' Group search: an exact match of taa08 against the chosen item, with the same grid layout and
    ''' counting as the text search.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The flag stops TextBox1's handler, which the blanking below may fire, from clearing
            ' ComboBox1 back.
            If filter_clearing Then Exit Sub
            filter_clearing = True
            TextBox1.Text = ""
            filter_clearing = False

            Dim dd As String = ComboBox1.Text.Trim

            ' Choosing the blank first item stops here and leaves the current grid as it is.
            If dd = "" Then Exit Sub


            dtq.Value = Now()

            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            now_date = Format(dtq.Value, "yyyy/MM/dd")


            DataGridView1.Rows.Clear()


            ' Like the text search, this query takes no part from the date pickers; only taa08 and
            ' taa24 decide which rows come back.
            strSQL1 = "select * from drarador45 where taa08 = @dd and taa24='1' order by taa04,taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                c_end = 0
                c_open = 0
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    DataGridView1.Rows.Add()
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row1("taa01")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row1("taa03")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row1("taa04")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row1("taa06")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row1("taa07")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row1("taa08")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row1("taa09")
                    DataGridView1.Rows(i).Cells("Column4").Value = data_row1("taa10")
                    DataGridView1.Rows(i).Cells("Column9").Value = data_row1("taa15")
                    DataGridView1.Rows(i).Cells("Column20").Value = data_row1("taa16")
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row1("taa12")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row1("taa13")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row1("taa14")

                    If data_row1("taa18") = "1" Then
                        DataGridView1.Rows(i).Cells("Column16").Value = "شهري"
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa19")
                    ElseIf data_row1("taa18") = "2" Then
                        DataGridView1.Rows(i).Cells("Column16").Value = "اسبوعي"
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row1("taa20")
                    End If

                    DataGridView1.Rows(i).Cells("Column18").Value = data_row1("taa27")

                    If now_date > data_row1("taa27") Then
                        c_end = c_end + 1
                        DataGridView1.Rows(i).Cells("Column19").Value = "عقد منتهي"
                        DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        c_open = c_open + 1
                        DataGridView1.Rows(i).Cells("Column19").Value = "عقد مفتوح"
                        DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGreen
                    End If


                Next i
                ' Both counters come from the loop, and a taa27 equal to today counts as open.
                Label5.Text = c_open
                Label7.Text = c_end
                Label8.Text = kk1 + 1
            Else
                Label5.Text = "0"
                Label7.Text = "0"
                Label8.Text = "0"
                DataGridView1.Rows.Add(200)
            End If

            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4243")
        End Try
    End Sub

End Class
