' Fills a grid of item quantities and prices from treetable1 once Process1 exits, choosing one of
' three searches from the text boxes. A code in TextBox3 or TextBox1 finds one item by any of its
' three codes. A value in TextBox2 finds an item by mcom and lists every item whose mfraction
' starts with that item's mfraction. With all boxes empty, it lists every item whose mchek is 1, 4
' or 5. The four radio buttons pick which unit rows are added per item, and each row's quantity is
' derived from trem35 and the sub1 or sub2 factor.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branch is chosen only from which text boxes hold text. The three tests together cover
    ''' every combination, so exactly one search runs on each exit.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ' The wait cursor is put back in the Finally block, so it is restored even when a
            ' query or a cell assignment throws.
            Me.Cursor = Cursors.WaitCursor
            ' The grid is emptied first, so it shows only this run's results, and the row counter
            ' below can start again from zero.
            DataGridView1.Rows.Clear()

            ' dgv_r_79 holds the index of the last row added. Starting at -1 means the first
            ' increment after Rows.Add gives 0, the index of the first new row in the emptied
            ' grid.
            dgv_r_79 = -1


            ' Either code box selects the single-item lookup, and TextBox2 is then ignored even if
            ' it has text.
            If (TextBox3.Text.Trim <> "" Or TextBox1.Text.Trim <> "") Then
                ' TextBox3 wins when both code boxes are filled: with TextBox3 "B7" and TextBox1
                ' "A1", searchCode is "B7".
                Dim searchCode As String = If(TextBox3.Text.Trim <> "", TextBox3.Text.Trim, TextBox1.Text.Trim)

                ' One parameter is compared against all three code columns, so a code matches
                ' whether it is the item's first, second or third unit code.
                strSQL1 = "select * from treetable1 where mnumber = @num or trem10 = @num or trem11 = @num "
                data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@num", searchCode)
                data_set1 = New System.Data.DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the row count minus one, so kk1 = 0 means exactly one match. No match
                ' gives -1, and two or more give 1 or more; in both cases no row is added and the
                ' grid stays empty.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' Val reads only the leading numeric part of the text, so a trem35 that does
                    ' not start with a number gives 0.
                    mmir1 = Val(data_row1("trem35"))
                    ' Formatting with countn and converting back rounds mmir1 to that pattern; for
                    ' example, if countn were "0.00", 3.14159 would become "3.14" and then 3.14.
                    mmir1 = CDbl(mmir1.ToString(countn))

                    ' With RadioButton4 all three unit rows are shown, whichever of the three
                    ' codes matched. The other options are instead set from the matched column
                    ' below.
                    If RadioButton4.Checked = True Then

                        ' The first row is written through Rows(0) rather than dgv_r_79. The two
                        ' agree only because the grid was just cleared and the counter has just
                        ' become 0.
                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        DataGridView1.Rows(0).Cells("Column1").Value = data_row1("mnumber")
                        DataGridView1.Rows(0).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(0).Cells("Column4").Value = data_row1("unite1")
                        ' The first unit's quantity is mmir1 itself, with no sub factor applied.
                        DataGridView1.Rows(0).Cells("Column3").Value = mmir1
                        DataGridView1.Rows(0).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(0).Cells("Column5").Value = data_row1("pro1")
                        DataGridView1.Rows(0).Cells("Column6").Value = data_row1("pro2")
                        DataGridView1.Rows(0).Cells("Column7").Value = data_row1("pro3")
                        DataGridView1.Rows(0).Cells("Column8").Value = data_row1("pro4")
                        DataGridView1.Rows(0).Cells("Column9").Value = data_row1("pro5")
                        DataGridView1.Rows(0).Cells("Column10").Value = data_row1("pro6")
                        DataGridView1.Rows(0).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(0).Cells("Column12").Value = data_row1("trem7")

                        ' The second unit's quantity is mmir1 scaled by sub1; for example, mmir1 =
                        ' 12 and sub1 = 6 give 72.
                        mmir2 = mmir1 * data_row1("sub1")

                        ' Only a nonzero product is passed through Format with count, and the
                        ' formatted text is assigned back to mmir2. A zero product stays plain 0.
                        If mmir2 <> 0 Then
                            mmir2 = Format(mmir2, count)
                        ElseIf mmir2 = 0 Then
                            mmir2 = 0
                        End If

                        ' The second row carries trem10 as its code, unite2 as its unit and the
                        ' trem12 to trem17 values in place of pro1 to pro6.
                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("trem10")
                        DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite2")
                        DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir2

                        DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem12")
                        DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem13")
                        DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem14")
                        DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem15")
                        DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem16")
                        DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem17")
                        DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                        ' The third unit's quantity uses sub2, again scaled from the rounded
                        ' mmir1.
                        mmir3 = mmir1 * data_row1("sub2")

                        If mmir3 <> 0 Then
                            mmir3 = Format(mmir3, count)
                        ElseIf mmir3 = 0 Then
                            mmir3 = 0
                        End If

                        ' The third row carries trem11, unite3 and the trem18 to trem23 values;
                        ' discount and trem7 are the same on all three rows.
                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("trem11")
                        DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite3")
                        DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir3

                        DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem18")
                        DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem19")
                        DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem20")
                        DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem21")
                        DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem22")
                        DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem23")
                        DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                    ElseIf data_row1("mnumber") = searchCode Then

                        ' mnumber is tested before trem10 and trem11, so a code equal to more than
                        ' one of these columns resolves to the first unit. Checking RadioButton1
                        ' makes the option match the unit found, and the list searches later build
                        ' their rows from the checked option.
                        RadioButton1.Checked = True

                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        ' dgv_r_79 is 0 here, so this writes the only row, the same row the other
                        ' single-unit cases reach through Rows(0).
                        DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                        DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite1")
                        DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir1
                        DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("pro1")
                        DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("pro2")
                        DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("pro3")
                        DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("pro4")
                        DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("pro5")
                        DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("pro6")
                        DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                    ElseIf data_row1("trem10") = searchCode Then

                        ' When the code matches trem10, the second unit is selected and only its
                        ' row is added.
                        RadioButton2.Checked = True

                        ' The quantity is derived from sub1 exactly as in the three-row case
                        ' above.
                        mmir2 = mmir1 * data_row1("sub1")

                        If mmir2 <> 0 Then
                            mmir2 = Format(mmir2, count)
                        ElseIf mmir2 = 0 Then
                            mmir2 = 0
                        End If

                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        ' Rows(0) is the single row just added; the grid was empty before it.
                        DataGridView1.Rows(0).Cells("Column1").Value = data_row1("trem10")
                        DataGridView1.Rows(0).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(0).Cells("Column4").Value = data_row1("unite2")
                        DataGridView1.Rows(0).Cells("Column3").Value = mmir2
                        DataGridView1.Rows(0).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(0).Cells("Column5").Value = data_row1("trem12")
                        DataGridView1.Rows(0).Cells("Column6").Value = data_row1("trem13")
                        DataGridView1.Rows(0).Cells("Column7").Value = data_row1("trem14")
                        DataGridView1.Rows(0).Cells("Column8").Value = data_row1("trem15")
                        DataGridView1.Rows(0).Cells("Column9").Value = data_row1("trem16")
                        DataGridView1.Rows(0).Cells("Column10").Value = data_row1("trem17")
                        DataGridView1.Rows(0).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(0).Cells("Column12").Value = data_row1("trem7")

                    ElseIf data_row1("trem11") = searchCode Then

                        ' When the code matches trem11, the third unit is selected and only its
                        ' row is added. If the database matched the code but none of the three
                        ' comparisons in code is true, no row is added.
                        RadioButton3.Checked = True

                        ' The quantity is derived from sub2 exactly as in the three-row case.
                        mmir3 = mmir1 * data_row1("sub2")

                        If mmir3 <> 0 Then
                            mmir3 = Format(mmir3, count)
                        ElseIf mmir3 = 0 Then
                            mmir3 = 0
                        End If

                        DataGridView1.Rows.Add()
                        dgv_r_79 = dgv_r_79 + 1

                        ' As in the trem10 case, the only row is filled through Rows(0) and shows
                        ' trem11 as its code.
                        DataGridView1.Rows(0).Cells("Column1").Value = data_row1("trem11")
                        DataGridView1.Rows(0).Cells("Column2").Value = data_row1("mname")
                        DataGridView1.Rows(0).Cells("Column4").Value = data_row1("unite3")
                        DataGridView1.Rows(0).Cells("Column3").Value = mmir3
                        DataGridView1.Rows(0).Cells("Column13").Value = Val(data_row1("trem40"))
                        DataGridView1.Rows(0).Cells("Column5").Value = data_row1("trem18")
                        DataGridView1.Rows(0).Cells("Column6").Value = data_row1("trem19")
                        DataGridView1.Rows(0).Cells("Column7").Value = data_row1("trem20")
                        DataGridView1.Rows(0).Cells("Column8").Value = data_row1("trem21")
                        DataGridView1.Rows(0).Cells("Column9").Value = data_row1("trem22")
                        DataGridView1.Rows(0).Cells("Column10").Value = data_row1("trem23")
                        DataGridView1.Rows(0).Cells("Column11").Value = data_row1("discount")
                        DataGridView1.Rows(0).Cells("Column12").Value = data_row1("trem7")

                    End If

                End If

            ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim <> "" Then

                ' This branch is reached only when both code boxes are empty, so TextBox2 alone
                ' drives the search.
                d = TextBox2.Text.Trim

                ' The mcom lookup must also return exactly one row. None or several leave the grid
                ' empty, because kk3 must be 0.
                strSQL3 = "select * from treetable1 where mcom = @mcom"
                data_adapter3 = New System.Data.SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", d)
                data_set3 = New System.Data.DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' frac is the found item's mfraction, and it becomes the prefix that selects
                    ' the group listed below.
                    frac = data_row3("mfraction")

                    ' AND binds tighter than OR, so the condition reads as three pairs: mchek is
                    ' 1, 4 or 5, and in each case mfraction starts with frac. Ordering by
                    ' mfraction lists items in the order of that column.
                    strSQL4 = "select * from treetable1 where mchek = 1 and mfraction like @frac or mchek = 4 and mfraction like @frac or mchek = 5 and mfraction like @frac order by mfraction"

                    data_adapter4 = New System.Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
                    ' The % appended to frac makes it a prefix match; for example, frac "12" gives
                    ' "12%", which matches mfraction "12" and "1205" but not "312".
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@frac", frac & "%")
                    data_set4 = New System.Data.DataSet
                    data_adapter4.Fill(data_set4)

                    ' With no matches kk4 is -1, so the loop below does not run and the grid stays
                    ' empty.
                    kk4 = data_set4.Tables(0).Rows.Count - 1

                    ' it is both the row index and the progress position passed to Sppr at the end
                    ' of each pass.
                    For it = 0 To kk4

                        data_row4 = data_set4.Tables(0).Rows(it)

                        ' Each listed item is fetched again by its mnumber, and its rows are built
                        ' only when exactly one row has that mnumber. Items sharing an mnumber are
                        ' skipped.
                        strSQL1 = "select * from treetable1 where mnumber = @mnumber "
                        data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                        data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", data_row4("mnumber"))
                        data_set1 = New System.Data.DataSet
                        data_adapter1.Fill(data_set1)
                        kk1 = data_set1.Tables(0).Rows.Count - 1
                        If kk1 = 0 Then
                            data_row1 = data_set1.Tables(0).Rows(kk1)
                            ' The quantity is read from trem35 and rounded with countn, as in the
                            ' single-code lookup.
                            mmir1 = Val(data_row1("trem35"))
                            mmir1 = CDbl(mmir1.ToString(countn))

                            ' In the list searches the checked option decides the rows, and
                            ' Column1 always shows mnumber, even on the second and third unit
                            ' rows.
                            If RadioButton1.Checked = True Then

                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite1")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir1
                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("pro1")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("pro2")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("pro3")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("pro4")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("pro5")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("pro6")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                            ElseIf RadioButton2.Checked = True Then


                                ' The second unit's quantity is mmir1 times sub1, formatted only
                                ' when nonzero.
                                mmir2 = mmir1 * data_row1("sub1")

                                If mmir2 <> 0 Then
                                    mmir2 = Format(mmir2, count)
                                ElseIf mmir2 = 0 Then
                                    mmir2 = 0
                                End If

                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                ' Unlike the single-code lookup, this row shows mnumber rather
                                ' than trem10 as its code.
                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite2")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir2

                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem12")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem13")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem14")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem15")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem16")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem17")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                            ElseIf RadioButton3.Checked = True Then

                                ' The third unit's quantity is mmir1 times sub2, formatted only
                                ' when nonzero.
                                mmir3 = mmir1 * data_row1("sub2")

                                If mmir3 <> 0 Then
                                    mmir3 = Format(mmir3, count)
                                ElseIf mmir3 = 0 Then
                                    mmir3 = 0
                                End If

                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                ' This row also shows mnumber, not trem11, with unite3 and the
                                ' trem18 to trem23 values.
                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite3")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir3

                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem18")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem19")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem20")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem21")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem22")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem23")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                            ElseIf RadioButton4.Checked = True Then

                                ' Both derived quantities are computed before any row is added,
                                ' because the three rows for this item follow one after another.
                                mmir2 = mmir1 * data_row1("sub1")

                                If mmir2 <> 0 Then
                                    mmir2 = Format(mmir2, count)
                                ElseIf mmir2 = 0 Then
                                    mmir2 = 0
                                End If

                                mmir3 = mmir1 * data_row1("sub2")

                                If mmir3 <> 0 Then
                                    mmir3 = Format(mmir3, count)
                                ElseIf mmir3 = 0 Then
                                    mmir3 = 0
                                End If

                                ' Each item adds three rows in a fixed order: first unit, then
                                ' second, then third. So the grid holds three rows for every item
                                ' that passed the single-row check.
                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite1")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir1
                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("pro1")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("pro2")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("pro3")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("pro4")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("pro5")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("pro6")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite2")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir2

                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem12")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem13")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem14")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem15")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem16")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem17")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                                DataGridView1.Rows.Add()
                                dgv_r_79 = dgv_r_79 + 1

                                DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                                DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                                DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite3")
                                DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir3

                                DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                                DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem18")
                                DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem19")
                                DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem20")
                                DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem21")
                                DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem22")
                                DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem23")
                                DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                                DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")
                            End If

                        End If

' Sppr receives the current and last index, and the progress bar then shows ppr. The bar is reset
' to 0 in the Finally block.
Sppr(it, kk4)
ProgressBar1.Value = ppr

' DoEvents lets the form repaint and handle queued messages during a long loop, so other event
' handlers can run before the loop finishes.
Application.DoEvents()

                    Next
                End If

            ElseIf TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" And TextBox3.Text.Trim = "" Then

                ' With every box empty there is no mfraction filter: all items with mchek 1, 4 or
                ' 5 are listed, in mfraction order.
                strSQL4 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"

                data_adapter4 = New System.Data.SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New System.Data.DataSet
                data_adapter4.Fill(data_set4)

                ' An empty result gives kk4 = -1, so the loop is skipped.
                kk4 = data_set4.Tables(0).Rows.Count - 1

                ' The body repeats the per-item steps of the TextBox2 search: fetch again by
                ' mnumber, round trem35, then add rows according to the checked option.
                For it = 0 To kk4

                    data_row4 = data_set4.Tables(0).Rows(it)

                    strSQL1 = "select * from treetable1 where mnumber = @mnumber "
                    data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    ' The item's own mnumber is the parameter, so this fetch returns its full row,
                    ' or nothing to add when the mnumber is not unique.
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", data_row4("mnumber"))
                    data_set1 = New System.Data.DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    ' Only an mnumber found on exactly one row produces grid rows; others are
                    ' skipped without a message.
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        mmir1 = Val(data_row1("trem35"))
                        mmir1 = CDbl(mmir1.ToString(countn))

                        ' The rows added depend on the option left checked, which may have been
                        ' set by an earlier single-code lookup.
                        If RadioButton1.Checked = True Then

                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite1")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir1
                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("pro1")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("pro2")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("pro3")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("pro4")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("pro5")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("pro6")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                        ElseIf RadioButton2.Checked = True Then


                            ' sub1 scales the rounded mmir1 for the second unit; for example, 2.5
                            ' times 4 gives 10.
                            mmir2 = mmir1 * data_row1("sub1")

                            If mmir2 <> 0 Then
                                mmir2 = Format(mmir2, count)
                            ElseIf mmir2 = 0 Then
                                mmir2 = 0
                            End If

                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite2")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir2

                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem12")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem13")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem14")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem15")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem16")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem17")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                        ElseIf RadioButton3.Checked = True Then

                            ' sub2 scales mmir1 for the third unit, and a zero product bypasses
                            ' Format.
                            mmir3 = mmir1 * data_row1("sub2")

                            If mmir3 <> 0 Then
                                mmir3 = Format(mmir3, count)
                            ElseIf mmir3 = 0 Then
                                mmir3 = 0
                            End If

                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite3")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir3

                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem18")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem19")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem20")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem21")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem22")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem23")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                        ElseIf RadioButton4.Checked = True Then

                            ' Both derived quantities are prepared first for the three rows that
                            ' follow.
                            mmir2 = mmir1 * data_row1("sub1")

                            If mmir2 <> 0 Then
                                mmir2 = Format(mmir2, count)
                            ElseIf mmir2 = 0 Then
                                mmir2 = 0
                            End If

                            mmir3 = mmir1 * data_row1("sub2")

                            If mmir3 <> 0 Then
                                mmir3 = Format(mmir3, count)
                            ElseIf mmir3 = 0 Then
                                mmir3 = 0
                            End If

                            ' Three consecutive rows per item, each advancing dgv_r_79 so later
                            ' items append after them.
                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite1")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir1
                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("pro1")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("pro2")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("pro3")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("pro4")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("pro5")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("pro6")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite2")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir2

                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem12")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem13")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem14")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem15")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem16")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem17")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")

                            DataGridView1.Rows.Add()
                            dgv_r_79 = dgv_r_79 + 1

                            DataGridView1.Rows(dgv_r_79).Cells("Column1").Value = data_row1("mnumber")
                            DataGridView1.Rows(dgv_r_79).Cells("Column2").Value = data_row1("mname")
                            DataGridView1.Rows(dgv_r_79).Cells("Column4").Value = data_row1("unite3")
                            DataGridView1.Rows(dgv_r_79).Cells("Column3").Value = mmir3

                            DataGridView1.Rows(dgv_r_79).Cells("Column13").Value = Val(data_row1("trem40"))
                            DataGridView1.Rows(dgv_r_79).Cells("Column5").Value = data_row1("trem18")
                            DataGridView1.Rows(dgv_r_79).Cells("Column6").Value = data_row1("trem19")
                            DataGridView1.Rows(dgv_r_79).Cells("Column7").Value = data_row1("trem20")
                            DataGridView1.Rows(dgv_r_79).Cells("Column8").Value = data_row1("trem21")
                            DataGridView1.Rows(dgv_r_79).Cells("Column9").Value = data_row1("trem22")
                            DataGridView1.Rows(dgv_r_79).Cells("Column10").Value = data_row1("trem23")
                            DataGridView1.Rows(dgv_r_79).Cells("Column11").Value = data_row1("discount")
                            DataGridView1.Rows(dgv_r_79).Cells("Column12").Value = data_row1("trem7")
                        End If

                    End If

' Progress is updated once per listed item, including items skipped by the single-row check.
Sppr(it, kk4)
ProgressBar1.Value = ppr

' Yields to the message loop so the bar and the new rows are drawn while the list is still
' loading.
Application.DoEvents()

                Next

            End If

        Catch ex As Exception
            ' Any failure in a query or a row assignment ends the run here with a message box.
            ' Rows already added stay in the grid.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4302")
        Finally
            ' Resetting the bar here clears it after a finished run and after a failed one alike.
            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try


    End Sub


End Class
