' Rebuilds a profit report in DataGridView1 when Process1 exits. It reads the date, time and
' filter controls and picks one of three paths. Each matching treetable1 row goes to
' material_profit or material_profit1. These helpers share form-level state with this method: the
' tot*_205p and tot*_205r totals, row_r, and the qbrow and qbrow1 flags set before each pass.
' After the data pass the grid is padded, sorted and numbered, and the totals, their differences
' and three percentage ratios are written to labels.
Imports System.Data.SqlClient
Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each run rebuilds the whole report, so the grid and every total are cleared before any query
    ''' runs.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            Cursor = Cursors.WaitCursor

            ' row_r starts at -1 and is tested after the data pass; if it is still -1 then, the
            ' grid gets 200 blank rows.
            row_r = -1
            ' The totals are read back into labels at the end, so they are zeroed here to keep
            ' values from an earlier run from showing.
            tot1_205p = 0
            tot2_205p = 0
            tot3_205p = 0
            tot4_205p = 0
            tot5_205p = 0
            tot9_205p = 0
            tot1_205r = 0
            tot2_205r = 0
            tot3_205r = 0
            tot4_205r = 0
            tot5_205r = 0
            tot9_205r = 0
            DataGridView1.Rows.Clear()

            ' Dates are kept as yyyy/MM/dd strings, so comparing the strings orders them by date,
            ' which the sift1 choice relies on. strtdate1 is the day after the start and enddate1
            ' the day before the end.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            strtdate1 = Format(DateTimePicker1.Value.AddDays(1), "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            enddate1 = Format(DateTimePicker2.Value.AddDays(-1), "yyyy/MM/dd")
            ' HH:mm strings also compare in time order, e.g. "08:30" < "17:00".
            s_time = Format(DateTimePicker3.Value, "HH:mm")
            E_time = Format(DateTimePicker4.Value, "HH:mm")

            ' An end time earlier than the start time means the window crosses midnight; E_time1
            ' is set to 23:59 for that case while E_time keeps its value.
            If E_time < s_time Then
                E_time1 = "23:59"
                If E_time < s_time Then
                End If
            End If

            ' sift1 is 1 when start and end are the same day, 2 when the end is the next day, and
            ' 3 when at least one whole day lies between them. If the start is after the end, no
            ' case matches and sift1 keeps its earlier value.
            If strtdate = enddate Then
                sift1 = 1
            ElseIf enddate1 = strtdate Then
                sift1 = 2
            ElseIf enddate1 >= strtdate1 Then
                sift1 = 3
            End If

            ' A code in TextBox1 takes precedence over Label10 and reports a whole branch of the
            ' tree.
            If TextBox1.Text.Trim <> "" Then
                qbrow = 1
                strSQL3 = "select * from treetable1 where mcom = @mcom "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", TextBox1.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, -1 when nothing matched; the last matching row
                ' supplies the mfraction prefix.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                Dim mcommm As String
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    mcommm = data_row3.Item("mfraction")

                    ' mfraction acts as a path prefix: the chosen row and every row whose
                    ' mfraction starts with it come back in mfraction order.
                    strSQL1 = "select * from treetable1 where mfraction like @mfraction + '%' order by mfraction"

                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mfraction", mcommm)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    For J = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(J)

                        ' sub1 and sub2 pass through Val, which yields 0 for text that does not
                        ' start with a number.
                        material_profit(data_row1.Item("mcom"), data_row1.Item("mnumber"), data_row1.Item("mname"), data_row1.Item("unite1"),
                           data_row1.Item("unite2"), data_row1.Item("unite3"), 1, Val(data_row1.Item("sub1")), Val(data_row1.Item("sub2")))
                        ' Sppr receives the current and last index, and ppr is then copied to the
                        ' bar. DoEvents lets the form repaint between rows, so other UI events can
                        ' also run mid-loop.
                        Sppr(J, kk1)
                        Label51.Text = J & " / " & kk1
                        ProgressBar1.Value = ppr
                        Application.DoEvents()

                    Next
                Else
                    ' With no matching code the method ends here. Finally still resets the cursor
                    ' and progress, but the grid stays empty and the total labels keep their old
                    ' text.
                    Exit Sub
                End If

                Column2.Visible = True
                Column3.Visible = True

            ElseIf TextBox1.Text.Trim = "" And Label10.Text.Trim = "" Then
                ' qbrow1 tells the passes apart: 1 for the bill2 pass, which uses material_profit1
                ' with the bill serial, and 2 for the bill3 pass.
                qbrow = 0
                qbrow1 = 1
                If CheckBox8.Checked = True Then
                    If sift1 = 1 Then
                        strSQL6 = "select * from bill2 where bdate = @strtdate and bill4 >= @s_time and bill4 <= @E_time order by bdate,orderz"
                    ElseIf sift1 = 2 Then
                        ' SQL AND binds tighter than OR, so this reads as (start day from s_time
                        ' on) or (end day up to E_time), covering an overnight window.
                        strSQL6 = "select * from bill2 where bdate = @strtdate and bill4 >= @s_time or bdate = @enddate and bill4 <= @E_time order by bdate,orderz"
                    ElseIf sift1 = 3 Then
                        ' Adds the whole days strictly between start and end to the two partial
                        ' days.
                        strSQL6 = "select * from bill2 where bdate = @strtdate and bill4 >= @s_time or bdate >= @strtdate1 and bdate <= @enddate1 or bdate = @enddate and bill4 <= @E_time order by bdate,orderz"
                    End If
                Else
                    ' Without the time filter, whole days from start to end inclusive are read.
                    strSQL6 = "select * from bill2 where bdate >= @strtdate and bdate <= @enddate order by bdate,orderz"
                End If

                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                ' Every query text draws from the same six names, so all six are supplied
                ' whichever text was chosen.
                data_adapter6.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@strtdate1", strtdate1)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate1", enddate1)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@s_time", s_time)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@E_time", E_time)
                data_set6 = New DataSet
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                For i = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(i)
                    ' A bill's amo1 can match a material by mnumber, trem10 or trem11, so one bill
                    ' line may yield several tree rows.
                    strSQL3 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 order by mfraction asc"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@amo1", data_row6.Item("amo1").ToString())
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k)
                        material_profit1(data_row3.Item("mcom"), data_row3.Item("mnumber"), data_row3.Item("mname"), data_row3.Item("unite1"),
                        data_row3.Item("unite2"), data_row3.Item("unite3"), 1, Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")),
                        data_row6.Item("serial"))
                    Next
                    ' Progress here counts bill rows, not tree rows.
                    Sppr(i, kk6)
                    Label51.Text = i & " / " & kk6
                    ProgressBar1.Value = ppr
                    Application.DoEvents()

                Next
                qbrow = 0
                qbrow1 = 2

                ' Ordering by amo1 puts equal codes next to each other, which lets the loop below
                ' look up each distinct code once.
                strSQL6 = "select * from bill3 where bdate >= @strtdate and bdate <= @enddate order by amo1"
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                data_set6 = New DataSet
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                For i = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(i)
                    ' r1_n2 holds the last code looked up, and later rows are looked up only when
                    ' amo1 differs from it. For example, amo1 values A, A, B give two lookups, for
                    ' A and B.
                    If i = 0 Then
                        r1_n1 = data_row6.Item("amo1")
                        strSQL3 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 order by mfraction asc"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@amo1", data_row6.Item("amo1").ToString())
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For k = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(k)
                            material_profit(data_row3.Item("mcom"), data_row3.Item("mnumber"), data_row3.Item("mname"), data_row3.Item("unite1"),
                            data_row3.Item("unite2"), data_row3.Item("unite3"), 1, Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")))
                            ' Progress here counts the tree rows of the current code, so the bar
                            ' restarts for each code.
                            Sppr(k, kk3)
                            Label51.Text = k & " / " & kk3
                            ProgressBar1.Value = ppr
                            Application.DoEvents()

                        Next
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row6.Item("amo1")

                        If r1_n1 <> r1_n2 Then
                            strSQL3 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 order by mfraction asc"
                            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@amo1", data_row6.Item("amo1").ToString())
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            For k = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(k)
                                material_profit(data_row3.Item("mcom"), data_row3.Item("mnumber"), data_row3.Item("mname"), data_row3.Item("unite1"),
                                data_row3.Item("unite2"), data_row3.Item("unite3"), 1, Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")))
                                Sppr(k, kk3)
                                Label51.Text = k & " / " & kk3
                                ProgressBar1.Value = ppr
                                Application.DoEvents()

                            Next
                            r1_n2 = r1_n1
                        End If
                    End If
                Next
                Column2.Visible = True
                Column3.Visible = True
            ElseIf TextBox1.Text.Trim = "" And Label10.Text.Trim <> "" Then

                qbrow = 1
                ' Label10 holds one material number, so only that material is reported and the two
                ' detail columns are hidden.
                strSQL3 = "select * from treetable1 where mnumber = @mnumber "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mnumber", Label10.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    material_profit(data_row3.Item("mcom"), data_row3.Item("mnumber"), data_row3.Item("mname"), data_row3.Item("unite1"),
                                data_row3.Item("unite2"), data_row3.Item("unite3"), 1, Val(data_row3.Item("sub1")), Val(data_row3.Item("sub2")))
                End If
                Column2.Visible = False
                Column3.Visible = False
            End If

            If row_r = -1 Then
                ' Blank rows keep the grid filled when nothing changed row_r during the pass.
                DataGridView1.Rows.Add(200)
            End If

            ' The sort runs before coloring and numbering, so both are applied to the sorted
            ' order.
            DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Descending)

            Label14.Text = tot1_205p
            Label15.Text = tot2_205p
            Label22.Text = tot3_205p
            Label26.Text = tot4_205p
            Label39.Text = tot5_205p
            Label46.Text = tot9_205p

            Label9.Text = tot1_205r
            Label11.Text = tot2_205r
            Label17.Text = tot3_205r
            Label24.Text = tot4_205r
            Label37.Text = tot5_205r
            Label44.Text = tot9_205r

            ' The third group of labels shows p minus r for each total.
            Label27.Text = tot1_205p - tot1_205r
            Label29.Text = tot2_205p - tot2_205r
            Label16.Text = tot3_205p - tot3_205r
            Label23.Text = tot4_205p - tot4_205r
            Label36.Text = tot5_205p - tot5_205r
            Label43.Text = tot9_205p - tot9_205r
            '================================
            tot1_205t = tot3_205p - tot4_205p
            ' Percentage of tot4 over the remainder tot3 minus tot4: tot3 = 500 and tot4 = 100
            ' give 100*100/400 = 25, then formatted with countn. A zero remainder shows %00.00
            ' instead of dividing.
            If tot1_205t = 0 Then
                Label32.Text = "%00.00"
            Else
                tot2_205t = (tot4_205p * 100) / tot1_205t
                tot2_205t = tot2_205t.ToString(countn)
                Label32.Text = " % " & tot2_205t
            End If
            '========================
            tot3_205t = tot3_205r - tot4_205r
            ' Same ratio for the r totals, with the same zero guard.
            If tot3_205t = 0 Then
                Label30.Text = "%00.00"
            Else
                tot4_205t = (tot4_205r * 100) / tot3_205t
                tot4_205t = tot4_205t.ToString(countn)
                Label30.Text = " % " & tot4_205t
            End If
            '=========================
            If Val(Label36.Text) = 0 Then
                Label28.Text = "%00.00"
            Else
                ' Label23 and Label36 are read back with Val, so the ratio is the tot4 difference
                ' over the tot5 difference. For example, 50 and 200 give 25.
                tot6_205t = Val(Label23.Text) * 100 / Val(Label36.Text)
                tot6_205t = tot6_205t.ToString(countn)
                Label28.Text = " % " & tot6_205t
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            ' Any failure in a query or helper stops the run; labels written before it keep their
            ' values.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4256")
        Finally
            ' Finally runs on every exit, including the early Exit Sub, so the wait cursor and
            ' progress display are reset each time.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
            Label51.Text = ""

        End Try
    End Sub
End Class
