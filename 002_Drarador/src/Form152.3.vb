' Rebuilds six ListViews when Process1 exits, using request rows from libraa03 and the report rows
' linked to each request in drarador34. Each section reruns the libraa03 query, narrowed by the
' ComboBoxEx1 value unless the show-all entry is picked. It then looks up reports by the request
' id and uses the report status in taa28 to decide whether the request goes into that section's
' list. Listed rows carry the request id, taa06 and a day count since taa02, and the report lists
' also carry the latest report id. The shared adapters, datasets, rows and Item are reused by each
' section in turn, ProgressBar1 moves through a fixed band per section, and Label7 keeps a running
' total across all six lists.
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form152
    Inherits Form

    ''' <summary>
    ''' Sections run in a fixed order from ListView1 to ListView6, and each one clears, refills and
    ''' titles its list before the next starts. A failure part-way leaves earlier lists filled, the
    ''' failing one partly filled and later ones untouched.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As System.EventArgs) Handles Process1.Exited
        Try
            ' When dooaa1 is 2 nothing is refreshed; because Exit Sub sits inside the Try, the
            ' Finally block still resets the cursor and progress bar.
            If dooaa1 = 2 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Value = 0

            Dim monitor As Integer, end_date1, end_date11, end_date12 As String
            ' Today's date as a yyyy/MM/dd string; the day-count loops compare dates in this same
            ' form, where zero-padded year, month and day in that order make string order match
            ' date order.
            end_date1 = Format(Date.Now, "yyyy/MM/dd")
            ' total_count is a local Integer starting at 0, and each section adds its own row
            ' count to it.
            Dim K2 As Integer, X As Integer, total_count As Integer
            ListView1.Items.Clear()
            ' K2 starts at -1 and rises once per listed row, so K2 + 1 is the number of rows in
            ' the list, 0 when none are added.
            K2 = -1
            ' The show-all entry drops the taa18 filter; any other combo text is trimmed and
            ' matched exactly against taa18.
            If ComboBoxEx1.Text = "عرض الكل" Then
                ' AND binds tighter than OR in SQL, so the taa23='1' test, and taa18 in the
                ' filtered form, is repeated inside every OR branch. This first section takes only
                ' the support and training request types, ordered by taa02 then taa21.
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' or taa23='1' and taa22='طلب تدريب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa18 = @taa18 or taa23='1' and taa22='طلب تدريب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            ' The adapter builds its connection from CSUD for Fill, and the combo value goes in as
            ' the @taa18 parameter instead of being spliced into the SQL text.
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            ' kk1 is the last row index, so an empty result gives -1 and the loop below does not
            ' run.
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                ' X is an Integer, so a taa01 value that cannot convert raises an exception that
                ' ends the whole refresh in the Catch block.
                X = data_row1("taa01")
                ' Fetches every report for the request, ordered ascending by taa18 then taa37, so
                ' the last row read below is the latest by that order.
                strSQL3 = "select * from drarador34 where taa03 = '" & X & "' order by taa18,taa37 "
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                ' A request with no report at all goes into ListView1 with its id, taa06 and day
                ' count.
                If kk3 < 0 Then
                    K2 += 1
                    Item = ListView1.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                    end_date12 = data_row1("taa02")
                    Dim dtp As New DateTimePicker
                    ' taa02 is read as a string and converted to a date when assigned to the
                    ' picker; a value that cannot convert ends the refresh.
                    dtp.Value() = end_date12
                    ' Counts calendar days from taa02 to today inclusive, one day per step.
                    ' monitor starts at 1 and gains one for each later day before today, plus one
                    ' on reaching today. Example: taa02 two days before today gives 1, then 2 for
                    ' the next day, then 3 at today. The upper bound only caps the loop, which
                    ' leaves once it reaches or passes today.
                    For i = 0 To 1000000000
                        If i = 0 Then monitor = 1
                        dtp.Value() = dtp.Value.AddDays(1)
                        end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                        If end_date11 < end_date1 Then
                            monitor += 1
                        ElseIf end_date11 = end_date1 Then
                            monitor += 1
                            Exit For
                        ElseIf end_date11 > end_date1 Then
                            Exit For
                        End If
                    Next
                    Item.SubItems.Add(monitor)
                ElseIf kk3 >= 0 Then
                    ' With reports present, Rows(kk3) is the latest under the ascending order.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3("taa28") = "تقرير مغلق" Then
                        ' update_record33 receives libraa03, taa23, "2", taa01 and X; a request
                        ' whose taa23 becomes 2 no longer matches the taa23='1' filter that every
                        ' query here uses.
                        update_record33("libraa03", "taa23", "2", "taa01", X)
                    End If
                End If
                ' Sppr gets the current and last row index, and ppr is read right after it to
                ' place the bar.
                Sppr(z, kk1)
                ' This section fills the 0 to 20 band, scaling ppr by 20/100; later sections start
                ' their bands at 20, 40, 60, 80 and 90.
                ProgressBar1.Value = (ppr * 20) / 100
                ' DoEvents after each row lets the form repaint the lists and bar while the loop
                ' keeps running.
                Application.DoEvents()
            Next
            ' The panel title is the section label followed by the row count.
            ExpandablePanel1.TitleText = "اتصالات بدون تقرير " & (K2 + 1).ToString
            total_count += (K2 + 1)
            ' Label7 is updated after every section, so the total grows as sections finish.
            Label7.Text = total_count.ToString
            Application.DoEvents()

            ' Sections two to five share one pattern. They add installation requests to the query,
            ' read only the newest report, and list a request only when that report's taa28 equals
            ' the section's status value.
            ListView2.Items.Clear()
            K2 = -1
            If ComboBoxEx1.Text = "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' or taa23='1' and taa22='طلب تركيب' or taa23='1' and taa22='طلب تدريب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa18 = @taa18 or taa23='1' and taa22='طلب تركيب' and taa18 = @taa18 or taa23='1' and taa22='طلب تدريب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            K2 = -1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                X = data_row1("taa01")
                ' Only the newest report, by taa18 then taa37 descending, so Rows(kk3) below is
                ' Rows(0); a request with no report is skipped here.
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & X & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Training section. Unlike the other report lists, it adds taa04 before the
                    ' day count.
                    If data_row3("taa28") = "تقرير مفتوح تدريب" Then
                        K2 += 1
                        Item = ListView2.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                        end_date12 = data_row1("taa02")
                        Dim dtp As New DateTimePicker
                        dtp.Value() = end_date12
                        For i = 0 To 1000000000
                            If i = 0 Then monitor = 1
                            dtp.Value() = dtp.Value.AddDays(1)
                            end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                            If end_date11 < end_date1 Then
                                monitor += 1
                            ElseIf end_date11 = end_date1 Then
                                monitor += 1
                                Exit For
                            ElseIf end_date11 > end_date1 Then
                                Exit For
                            End If
                        Next
                        ' Columns are id, taa06, taa04, day count and the latest report id from
                        ' drarador34.taa01.
                        Item.SubItems.Add(data_row1("taa04")) : Item.SubItems.Add(monitor) : Item.SubItems.Add(data_row3("taa01"))
                    End If
                End If
                Sppr(z, kk1)
                ' Second band of the bar, 20 to 40.
                ProgressBar1.Value = 20 + (ppr * 20) / 100
                Application.DoEvents()
            Next
            ExpandablePanel2.TitleText = "تدريب " & (K2 + 1).ToString
            total_count += (K2 + 1)
            Label7.Text = total_count.ToString
            Application.DoEvents()

            ListView3.Items.Clear()
            K2 = -1
            If ComboBoxEx1.Text = "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' or taa23='1' and taa22='طلب تركيب' or taa23='1' and taa22='طلب تدريب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa18 = @taa18 or taa23='1' and taa22='طلب تركيب' and taa18 = @taa18 or taa23='1' and taa22='طلب تدريب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            K2 = -1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                X = data_row1("taa01")
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & X & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' The status literal ends with a space and the comparison is exact, so a
                    ' stored value matches only if it has that trailing space too.
                    If data_row3("taa28") = "تقرير مفتوح دعم فني " Then
                        K2 += 1
                        Item = ListView3.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                        end_date12 = data_row1("taa02")
                        Dim dtp As New DateTimePicker
                        dtp.Value() = end_date12
                        For i = 0 To 1000000000
                            If i = 0 Then monitor = 1
                            dtp.Value() = dtp.Value.AddDays(1)
                            end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                            If end_date11 < end_date1 Then
                                monitor += 1
                            ElseIf end_date11 = end_date1 Then
                                monitor += 1
                                Exit For
                            ElseIf end_date11 > end_date1 Then
                                Exit For
                            End If
                        Next
                        ' The last column is the id of the latest report, taken from
                        ' drarador34.taa01.
                        Item.SubItems.Add(monitor) : Item.SubItems.Add(data_row3("taa01"))
                    ElseIf data_row3("taa28") = "تقرير مغلق" Then
                        ' As in the first section, a closed newest report sets the request's taa23
                        ' to 2 through update_record33.
                        update_record33("libraa03", "taa23", "2", "taa01", X)
                    End If
                End If
                Sppr(z, kk1)
                ' Third band of the bar, 40 to 60.
                ProgressBar1.Value = 40 + (ppr * 20) / 100
                Application.DoEvents()
            Next
            ExpandablePanel3.TitleText = "دعم فني " & (K2 + 1).ToString
            total_count += (K2 + 1)
            Label7.Text = total_count.ToString
            Application.DoEvents()

            ListView4.Items.Clear()
            K2 = -1
            If ComboBoxEx1.Text = "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' or taa23='1' and taa22='طلب تركيب' or taa23='1' and taa22='طلب تدريب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa18 = @taa18 or taa23='1' and taa22='طلب تركيب' and taa18 = @taa18 or taa23='1' and taa22='طلب تدريب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            K2 = -1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                X = data_row1("taa01")
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & X & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Client section: lists requests whose newest report carries this section's
                    ' open-report status.
                    If data_row3("taa28") = "تقرير مفتوح عميل" Then
                        K2 += 1
                        Item = ListView4.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                        end_date12 = data_row1("taa02")
                        Dim dtp As New DateTimePicker
                        dtp.Value() = end_date12
                        For i = 0 To 1000000000
                            If i = 0 Then monitor = 1
                            dtp.Value() = dtp.Value.AddDays(1)
                            end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                            If end_date11 < end_date1 Then
                                monitor += 1
                            ElseIf end_date11 = end_date1 Then
                                monitor += 1
                                Exit For
                            ElseIf end_date11 > end_date1 Then
                                Exit For
                            End If
                        Next
                        Item.SubItems.Add(monitor) : Item.SubItems.Add(data_row3("taa01"))
                    End If
                End If
                Sppr(z, kk1)
                ' Fourth band of the bar, 60 to 80.
                ProgressBar1.Value = 60 + (ppr * 20) / 100
                Application.DoEvents()
            Next
            ExpandablePanel6.TitleText = "عميل " & (K2 + 1).ToString
            total_count += (K2 + 1)
            Label7.Text = total_count.ToString
            Application.DoEvents()

            ListView5.Items.Clear()
            K2 = -1
            If ComboBoxEx1.Text = "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' or taa23='1' and taa22='طلب تركيب' or taa23='1' and taa22='طلب تدريب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa18 = @taa18 or taa23='1' and taa22='طلب تركيب' and taa18 = @taa18 or taa23='1' and taa22='طلب تدريب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            K2 = -1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                X = data_row1("taa01")
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & X & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Programming section, listed the same way as the client section with its own
                    ' status value.
                    If data_row3("taa28") = "تقرير مفتوح برمجة" Then
                        K2 += 1
                        Item = ListView5.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                        end_date12 = data_row1("taa02")
                        Dim dtp As New DateTimePicker
                        dtp.Value() = end_date12
                        For i = 0 To 1000000000
                            If i = 0 Then monitor = 1
                            dtp.Value() = dtp.Value.AddDays(1)
                            end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                            If end_date11 < end_date1 Then
                                monitor += 1
                            ElseIf end_date11 = end_date1 Then
                                monitor += 1
                                Exit For
                            ElseIf end_date11 > end_date1 Then
                                Exit For
                            End If
                        Next
                        Item.SubItems.Add(monitor) : Item.SubItems.Add(data_row3("taa01"))
                    End If
                End If
                Sppr(z, kk1)
                ' This band uses a 10/100 scale, covering 80 to 90 and leaving 90 to 100 for the
                ' installation section.
                ProgressBar1.Value = 80 + (ppr * 10) / 100
                Application.DoEvents()
            Next
            ExpandablePanel5.TitleText = "برمجة " & (K2 + 1).ToString
            total_count += (K2 + 1)
            Label7.Text = total_count.ToString
            Application.DoEvents()

            ListView6.Items.Clear()
            K2 = -1
            If ComboBoxEx1.Text = "عرض الكل" Then
                ' The last section takes only installation requests.
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب تركيب' order by taa02,taa21 "
            Else
                strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب تركيب' and taa18 = @taa18 order by taa02,taa21 "
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa18", ComboBoxEx1.Text.Trim)
            data_set1 = New DataSet : data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            K2 = -1
            For z = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(z)
                X = data_row1("taa01")
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & X & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet : data_adapter3.Fill(data_set3) : kk3 = data_set3.Tables(0).Rows.Count - 1
                ' Lists installation requests that have no report yet; any request with a report
                ' is left out of this list whatever its status.
                If kk3 < 0 Then
                    K2 += 1
                    Item = ListView6.Items.Add(X) : Item.SubItems.Add(data_row1("taa06"))
                    end_date12 = data_row1("taa02")
                    Dim dtp As New DateTimePicker
                    dtp.Value() = end_date12
                    For i = 0 To 1000000000
                        If i = 0 Then monitor = 1
                        dtp.Value() = dtp.Value.AddDays(1)
                        end_date11 = Format(dtp.Value, "yyyy/MM/dd")
                        If end_date11 < end_date1 Then
                            monitor += 1
                        ElseIf end_date11 = end_date1 Then
                            monitor += 1
                            Exit For
                        ElseIf end_date11 > end_date1 Then
                            Exit For
                        End If
                    Next
                    ' The empty last column gives this list the same column count as the report
                    ' lists, which hold the latest report id there.
                    Item.SubItems.Add(monitor) : Item.SubItems.Add("")
                End If
                Sppr(z, kk1)
                ' Final band of the bar, 90 to 100.
                ProgressBar1.Value = 90 + (ppr * 10) / 100
                Application.DoEvents()
            Next
            ExpandablePanel4.TitleText = "تركيب " & (K2 + 1).ToString
            total_count += (K2 + 1)
            Label7.Text = total_count.ToString
            Application.DoEvents()

        Catch ex As Exception
            ' An exception from any section lands here and shows its message; lists already
            ' rebuilt keep their rows.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4439")
        Finally
            ' Runs after success, failure or the early exit, so the wait cursor and a partly
            ' filled bar never stay on screen.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub
End Class
