' Builds six worklists of open requests from libraa03 for the value typed in TextBox1, by matching
' each request row against its reports in drarador34. The handler runs each time Process2 exits,
' unless dooaa1 is 2. Each section re-queries the requests whose taa23 is '1', looks up the report
' rows whose taa03 holds the request's taa01, and sorts the request into a ListView: either by
' having no report, or by the taa28 status of its latest report. Each added row shows how many
' days the request has been open. Requests whose latest report is closed are passed to
' update_record33, and progress, panel titles and a running total in Label7 are updated along the
' way.
Imports System.Data
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form152

    ''' <summary>
    ''' These query fields are overwritten by every section, so they only hold the most recent
    ''' query's state.
    ''' </summary>
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String
    ''' <summary>
    ''' Index of the last request row, so -1 when the query returns nothing and the For loop then
    ''' runs zero times.
    ''' </summary>
    Dim kk1 As Integer
    ''' <summary>
    ''' When this holds 2 the Exited handler returns at once and leaves all six lists as they were.
    ''' </summary>
    Dim dooaa1 As Integer

    ''' <summary>
    ''' Runs the six sections in a fixed order, and each one fills one band of ProgressBar1. An
    ''' exception in any section skips all the sections after it.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited

        Try

            If dooaa1 = 2 Then
                Exit Sub
            End If

            ' The wait cursor and the progress reset are undone in Finally, even if a query fails.
            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Value = 0

            Dim shh, sh, t As String
            Dim tt, dys, iin As Integer
            ' Today as a zero-padded, year-first string. Every day counter below compares against
            ' it as text.
            t = Format(Date.Now, "yyyy/MM/dd")
            '___________________________________________

            ListView1.Items.Clear()

            ' tt counts from -1, so tt + 1 is the number of rows added to the current list.
            tt = -1

            ' AND binds tighter than OR, so this reads as (support request for @p) OR (training
            ' request for @p). Installation requests are left out of this first section only.
            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa06 = @p or taa23='1' and taa22='طلب تدريب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Rows.Count - 1 turns the row count into the upper bound of the zero-based loop.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")
                ' Fetches every report for the request in ascending taa18, taa37 order. Section
                ' one needs both the empty case and the last row.
                strSQL3 = "select * from drarador34 where taa03 = '" & iin & "' order by taa18,taa37 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' A request with no report at all is listed in ListView1 and gets no status check.
                If kk3 < 0 Then
                    tt = tt + 1
                    item = ListView1.Items.Add(iin)
                    item.SubItems.Add(data_row1("taa06"))

                    shh = data_row1("taa02")
                    Dim ee As DateTimePicker = New DateTimePicker
                    ' The taa02 value is read into a String and assigned to a DateTime, so it must
                    ' convert implicitly or the Catch ends the whole run.
                    ee.Value = shh
                    ' Counts calendar days one at a time, starting at 1. If taa02 is two days
                    ' before today: the first step is still before today, so dys is 2; the second
                    ' step equals today, so dys is 3 and the loop stops. If taa02 is today or
                    ' later, the first step already passes t and dys stays 1.
                    For z As Integer = 0 To 1000000000
                        If z = 0 Then
                            dys = 1
                        End If

                        ee.Value = ee.Value.AddDays(1)
                        sh = Format(ee.Value, "yyyy/MM/dd")

                        ' Comparing as strings matches date order only because both sides use the
                        ' same zero-padded year/month/day layout, which sorts the same way as the
                        ' dates.
                        If sh < t Then
                            dys = dys + 1
                        ElseIf sh = t Then
                            dys = dys + 1
                            Exit For
                        ElseIf sh > t Then
                            Exit For
                        End If
                    Next

                    item.SubItems.Add(dys)

                ElseIf kk3 >= 0 Then

                    ' Because the reports are sorted ascending, the row at kk3 is the last one by
                    ' taa18 and then taa37.
                    data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                    If data_row3("taa28") = "تقرير مغلق" Then
                        ' Passes the table, the column taa23, the value "2", the key column taa01
                        ' and the request id. If this writes taa23 = '2', the request no longer
                        ' matches the taa23='1' filter in the later sections.
                        update_record33("libraa03", "taa23", "2", "taa01", iin)
                    End If
                End If

                ' Sppr receives the current index and the last index, and ppr is read right after.
                ' If ppr runs from 0 to 100, this section moves the bar from 0 to 20.
                Sppr(i, kk1)
                ProgressBar1.Value = ppr * 20 / 100
                ' Lets the form repaint the list and progress bar during the long loop of per-row
                ' queries.
                Application.DoEvents()
            Next

            ' In Visual Basic, + has higher precedence than &, so tt + 1 is added before it is
            ' joined to the title.
            ExpandablePanel1.TitleText = "اتصالات بدون تقرير " & tt + 1
            Dim yy As Integer
            ' yy starts at 0, so after this line it equals the first section's count. Each later
            ' section adds its own count, and Label7 shows the running total.
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()

            '_____________________________

            ListView2.Items.Clear()

            tt = -1

            ' From here on, all three request types are included, all for the same @p value.
            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa06 = @p or taa23='1' and taa22='طلب تركيب' and taa06 = @p or taa23='1' and taa22='طلب تدريب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            tt = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")
                ' Only the newest report is fetched (descending taa18, then taa37), so kk3 is 0
                ' when one exists and -1 when none exists.
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & iin & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows.Item(kk3)

                    ' The exact taa28 text of the newest report decides which of sections two to
                    ' five lists the request. Any other value is skipped here.
                    If data_row3("taa28") = "تقرير مفتوح تدريب" Then

                        tt = tt + 1

                        item = ListView2.Items.Add(iin)
                        item.SubItems.Add(data_row1("taa06"))

                        shh = data_row1("taa02")

                        Dim ee As DateTimePicker = New DateTimePicker
                        ee.Value = shh
                        For z As Integer = 0 To 1000000000
                            If z = 0 Then
                                dys = 1
                            End If

                            ee.Value = ee.Value.AddDays(1)
                            sh = Format(ee.Value, "yyyy/MM/dd")

                            If sh < t Then
                                dys = dys + 1
                            ElseIf sh = t Then
                                dys = dys + 1
                                Exit For
                            ElseIf sh > t Then
                                Exit For
                            End If
                        Next

                        ' Only the training list carries the request's taa04, placed before the
                        ' day count.
                        item.SubItems.Add(data_row1("taa04"))
                        item.SubItems.Add(dys)
                        ' The last column holds the newest report's taa01, not the request's id.
                        item.SubItems.Add(data_row3("taa01"))
                    End If

                End If

                Sppr(i, kk1)
                ' Offset 20 places this section's progress in the band from 20 to 40.
                ProgressBar1.Value = 20 + ppr * 20 / 100
                Application.DoEvents()
            Next


            ExpandablePanel2.TitleText = "تدريب " & tt + 1
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()
            '______________________________


            ListView3.Items.Clear()

            tt = -1

            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa06 = @p or taa23='1' and taa22='طلب تركيب' and taa06 = @p or taa23='1' and taa22='طلب تدريب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            tt = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & iin & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then

                    data_row3 = data_set3.Tables(0).Rows.Item(kk3)

                    ' The literal ends with a space, so only stored values that include that
                    ' trailing space take this branch.
                    If data_row3("taa28") = "تقرير مفتوح دعم فني " Then

                        tt = tt + 1

                        item = ListView3.Items.Add(iin)
                        item.SubItems.Add(data_row1("taa06"))

                        shh = data_row1("taa02")

                        Dim ee As DateTimePicker = New DateTimePicker
                        ee.Value = shh
                        For z As Integer = 0 To 1000000000
                            If z = 0 Then
                                dys = 1
                            End If

                            ee.Value = ee.Value.AddDays(1)
                            sh = Format(ee.Value, "yyyy/MM/dd")

                            If sh < t Then
                                dys = dys + 1
                            ElseIf sh = t Then
                                dys = dys + 1
                                Exit For
                            ElseIf sh > t Then
                                Exit For
                            End If
                        Next

                        item.SubItems.Add(dys)

                        item.SubItems.Add(data_row3("taa01"))

                    ElseIf data_row3("taa28") = "تقرير مغلق" Then
                        ' A closed newest report is marked here as well. Section one checked it
                        ' against the last ascending row, and this check uses the top descending
                        ' row.
                        update_record33("libraa03", "taa23", "2", "taa01", iin)
                    End If

                End If

                Sppr(i, kk1)
                ' Band from 40 to 60.
                ProgressBar1.Value = 40 + ppr * 20 / 100
                Application.DoEvents()
            Next

            ExpandablePanel3.TitleText = "دعم فني " & tt + 1
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()

            '______________________________________


            ListView4.Items.Clear()

            tt = -1

            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa06 = @p or taa23='1' and taa22='طلب تركيب' and taa06 = @p or taa23='1' and taa22='طلب تدريب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            tt = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & iin & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                    ' A status match here fills ListView4, with the same columns as the support
                    ' list.
                    If data_row3("taa28") = "تقرير مفتوح عميل" Then
                        tt = tt + 1

                        item = ListView4.Items.Add(iin)
                        item.SubItems.Add(data_row1("taa06"))

                        shh = data_row1("taa02")
                        Dim ee As DateTimePicker = New DateTimePicker
                        ee.Value = shh
                        For z As Integer = 0 To 1000000000
                            If z = 0 Then
                                dys = 1
                            End If

                            ee.Value = ee.Value.AddDays(1)
                            sh = Format(ee.Value, "yyyy/MM/dd")

                            If sh < t Then
                                dys = dys + 1
                            ElseIf sh = t Then
                                dys = dys + 1
                                Exit For
                            ElseIf sh > t Then
                                Exit For
                            End If
                        Next

                        item.SubItems.Add(dys)
                        item.SubItems.Add(data_row3("taa01"))

                    End If

                End If

                Sppr(i, kk1)
                ' Band from 60 to 80.
                ProgressBar1.Value = 60 + ppr * 20 / 100
                Application.DoEvents()
            Next
            ExpandablePanel6.TitleText = "عميل " & tt + 1
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()
            '______________________________


            ListView5.Items.Clear()

            tt = -1


            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب دعم فني' and taa06 = @p or taa23='1' and taa22='طلب تركيب' and taa06 = @p or taa23='1' and taa22='طلب تدريب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            tt = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & iin & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows.Item(kk3)
                    ' A status match here fills ListView5. Requests matching none of the four open
                    ' statuses appear in no status list.
                    If data_row3("taa28") = "تقرير مفتوح برمجة" Then
                        tt = tt + 1

                        item = ListView5.Items.Add(iin)
                        item.SubItems.Add(data_row1("taa06"))

                        shh = data_row1("taa02")

                        Dim ee As DateTimePicker = New DateTimePicker
                        ee.Value = shh
                        For z As Integer = 0 To 1000000000
                            If z = 0 Then
                                dys = 1
                            End If

                            ee.Value = ee.Value.AddDays(1)
                            sh = Format(ee.Value, "yyyy/MM/dd")

                            If sh < t Then
                                dys = dys + 1
                            ElseIf sh = t Then
                                dys = dys + 1
                                Exit For
                            ElseIf sh > t Then
                                Exit For
                            End If
                        Next

                        item.SubItems.Add(dys)
                        item.SubItems.Add(data_row3("taa01"))

                    End If

                End If

                Sppr(i, kk1)
                ' The multiplier drops to 10 here, so this band and the final one share the last
                ' 20 points.
                ProgressBar1.Value = 80 + ppr * 10 / 100
                Application.DoEvents()
            Next

            ExpandablePanel5.TitleText = "برمجة " & tt + 1
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()
            '______________________________

            ListView6.Items.Clear()

            tt = -1

            ' The last section is limited to installation requests, which the first section never
            ' lists.
            strSQL1 = "select * from libraa03 where taa23='1' and taa22='طلب تركيب' and taa06 = @p order by taa02,taa21 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            tt = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows.Item(i)
                iin = data_row1("taa01")
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & iin & "' order by taa18 DESC,taa37 DESC"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' Only installation requests without any report are listed. A request with a
                ' report is skipped, whatever its status.
                If kk3 < 0 Then
                    tt = tt + 1

                    item = ListView6.Items.Add(iin)
                    item.SubItems.Add(data_row1("taa06"))

                    shh = data_row1("taa02")

                    Dim ee As DateTimePicker = New DateTimePicker
                    ee.Value = shh
                    For z As Integer = 0 To 1000000000
                        If z = 0 Then
                            dys = 1
                        End If

                        ee.Value = ee.Value.AddDays(1)
                        sh = Format(ee.Value, "yyyy/MM/dd")

                        If sh < t Then
                            dys = dys + 1
                        ElseIf sh = t Then
                            dys = dys + 1
                            Exit For
                        ElseIf sh > t Then
                            Exit For
                        End If
                    Next

                    item.SubItems.Add(dys)

                    ' An empty fourth column takes the place of the report id that the other lists
                    ' show.
                    item.SubItems.Add("")
                End If

                Sppr(i, kk1)
                ' The last band runs from 90 to 100.
                ProgressBar1.Value = 90 + ppr * 10 / 100
                Application.DoEvents()
            Next


            ExpandablePanel4.TitleText = "تركيب " & tt + 1
            yy = yy + (tt + 1)
            Label7.Text = yy
            Application.DoEvents()
            '______________________________________

        Catch ex As Exception
            ' Shows the error text. Sections not yet reached keep the items they had before they
            ' were cleared, or their old contents.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4722")
        Finally
            ' Restores the cursor and empties the progress bar, whether the run ended normally or
            ' through the Catch.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0

        End Try

    End Sub
End Class
