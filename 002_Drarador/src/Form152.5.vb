' Refreshes six follow-up lists on Form152 when Process3 exits. It reads libraa03 records whose
' taa23 is '1' and sorts each one by its rows in drarador34. Each band re-runs the same libraa03
' query in strSQL1, then fetches each record's drarador34 rows. The record is then either listed
' with a count of days since taa02 or, when the latest taa28 status is the closed value, passed to
' update_record33 with taa23 and '2'. The bands run in a fixed order and share class-level fields
' (strSQL1, adapters, data sets, rows, kk1, kk3, item, ppr) that each band overwrites, while
' ProgressBar1 is split into one consecutive range per band.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports Microsoft.Reporting.WinForms.DrillThroughEventArgs
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Partial Public Class Form152
    Inherits Form

    ''' <summary>
    ''' Handles Process3.Exited. A dooaa1 value of 2 returns before any work, but the Exit Sub
    ''' inside Try still passes through Finally, so the cursor is reset and the bar zeroed.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try


            If dooaa1 = 2 Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Value = 0

            Dim date_value1 As String
            Dim summation_day As Integer
            Dim stop_flag As Integer

            Dim date_value_3 As String

            Dim taa01 As Integer
            Dim taa02 As String

            ' Today's date as text, which every elapsed-day loop compares against. Both sides come
            ' from the same fixed-width, year-first pattern, so string order follows date order.
            date_value_3 = Format(Date.Now, "yyyy/MM/dd")


            ListView1.Items.Clear()
            Dim r = -1
            ' For the trimmed value "طلب تركيب" the first band is skipped entirely: its list stays
            ' cleared, its title shows 0, and the installation band at the end runs instead.
            If ComboBoxEx2.Text.Trim = "طلب تركيب" Then
                GoTo aa8
            End If

            ' For "عرض الكل" strSQL1 is not rebuilt, so it must already hold a query returning the
            ' columns read below. The comparison is untrimmed, so padded text takes the filtered
            ' path. Single quotes in the combo text are doubled before being placed in the
            ' literal.
            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i = 0 To kk1

                ' txx_01 records the row index so the Catch message can show where the first band
                ' stopped. Later bands never update it.
                txx_01 = i

                If txx_01 = "47" Then
                    txx_01 = txx_01
                End If
                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                ' All drarador34 rows for this record, sorted oldest first by taa18 then taa37, so
                ' index kk3 below is the latest row. kk3 is -1 when the record has none.
                strSQL3 = "select * from drarador34 where taa03 = '" & taa01 & "' order by taa18,taa37 "

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1



                ' A record with no drarador34 rows at all is listed with its taa06 and an
                ' elapsed-day count.
                If kk3 < 0 Then
                    r = r + 1
                    item = ListView1.Items.Add(taa01)
                    item.SubItems.Add(data_row1.Item("taa06"))
                    taa02 = data_row1.Item("taa02")
                    ' The DateTimePicker only holds a date. Assigning taa02 converts it, and a
                    ' value that cannot be converted or lies outside the control's allowed range
                    ' raises an exception that ends the whole refresh in Catch.
                    Dim taaab As New DateTimePicker
                    taaab.Value = taa02

                    ' Counts days by stepping forward one day at a time from taa02 and comparing
                    ' each text date with today. stop_flag starts at 1 and gains one for each step
                    ' up to and including today, so it ends as days elapsed plus one. Example:
                    ' taa02 three days ago gives 2, then 3, then 4 when the third step reaches
                    ' today. A taa02 of today or later stops on the first step with 1. The date
                    ' test ends the loop long before the numeric bound.
                    For u = 0 To 1000000000
                        If u = 0 Then
                            stop_flag = 1
                        End If
                        taaab.Value = taaab.Value.AddDays(1)
                        date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                        If date_value1 < date_value_3 Then
                            stop_flag = stop_flag + 1
                        End If
                        If date_value1 = date_value_3 Then
                            stop_flag = stop_flag + 1
                            Exit For

                        End If
                        If date_value1 > date_value_3 Then
                            Exit For

                        End If

                    Next
                    item.SubItems.Add(stop_flag)

                End If
                ' Status comes from the latest row. When it is the closed value, update_record33
                ' receives libraa03, taa23, '2' and this taa01. Every libraa03 query here filters
                ' on taa23='1', so a record changed this way drops out of later bands' re-queries.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3.Item("taa28") = "تقرير مغلق" Then
                        update_record33("libraa03", "taa23", "2", "taa01", taa01)
                    End If

                End If
                ' Sppr is given the loop position and last index, and ppr is then scaled into this
                ' band's slice of the bar, 0 to 20. A ppr of 50 gives 10.
                Sppr(i, kk1)
                ProgressBar1.Value = ppr * 20 / 100

                ' Lets the form repaint the list and the bar between rows during the long loop.
                Application.DoEvents()
            Next
aa8:
            ' r starts at -1 and rises once per listed row, so r + 1 is the count shown in the
            ' title.
            ExpandablePanel1.TitleText = "اتصالات بدون تقرير " & r + 1

            ' summation_day is local, starts at 0 on each run, and grows by each band's count.
            ' Label7 shows the running sum after every band.
            summation_day = summation_day + r + 1
            Label7.Text = summation_day

            Application.DoEvents()
            ' Second band lists records whose latest drarador34 row has the open-training status.
            ' It runs even when the first band was skipped.
            ListView2.Items.Clear()
            r = -1
            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            r = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                ' Only the newest drarador34 row is fetched, ordered by taa18 then taa37
                ' descending, so kk3 is 0 when a row exists and -1 otherwise.
                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & taa01 & "' order by taa18 DESC,taa37 DESC"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3.Item("taa28") = "تقرير مفتوح تدريب" Then

                        r = r + 1
                        item = ListView2.Items.Add(taa01)
                        item.SubItems.Add(data_row1.Item("taa06"))
                        taa02 = data_row1.Item("taa02")
                        Dim taaab As New DateTimePicker
                        taaab.Value = taa02

                        For u = 0 To 1000000000
                            If u = 0 Then
                                stop_flag = 1
                            End If
                            taaab.Value = taaab.Value.AddDays(1)
                            date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                            If date_value1 < date_value_3 Then
                                stop_flag = stop_flag + 1
                            ElseIf date_value1 = date_value_3 Then
                                stop_flag = stop_flag + 1
                                Exit For
                            ElseIf date_value1 > date_value_3 Then
                                Exit For

                            End If

                        Next
                        ' Unlike the other bands, this list gets taa04 before the day count,
                        ' followed by the taa01 of the latest drarador34 row.
                        item.SubItems.Add(data_row1.Item("taa04"))

                        item.SubItems.Add(stop_flag)
                        item.SubItems.Add(data_row3.Item("taa01"))

                    End If
                End If
                Sppr(i, kk1)
                ' Second slice of the bar: 20 to 40.
                ProgressBar1.Value = 20 + ppr * 20 / 100

                Application.DoEvents()
            Next
            ExpandablePanel2.TitleText = "تدريب " & r + 1
            summation_day = summation_day + r + 1
            Label7.Text = summation_day
            Application.DoEvents()

            ' Third band lists records whose latest status is the technical-support open value. A
            ' closed latest status goes to update_record33, as in the first band.
            ListView3.Items.Clear()
            r = -1
            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            r = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & taa01 & "' order by taa18 DESC,taa37 DESC"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' With no drarador34 rows, the jump to aac leaves the record unlisted but still
                ' updates progress.
                If kk3 < 0 Then
                    GoTo aac

                End If
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' The compared text ends with a space, so the stored status must match
                    ' exactly, trailing space included.
                    If data_row3.Item("taa28") = "تقرير مفتوح دعم فني " Then


                        r = r + 1
                        item = ListView3.Items.Add(taa01)
                        item.SubItems.Add(data_row1.Item("taa06"))
                        taa02 = data_row1.Item("taa02")
                        Dim taaab As New DateTimePicker
                        taaab.Value = taa02

                        For u = 0 To 1000000000
                            If u = 0 Then
                                stop_flag = 1
                            End If
                            taaab.Value = taaab.Value.AddDays(1)
                            date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                            If date_value1 < date_value_3 Then
                                stop_flag = stop_flag + 1
                            End If
                            If date_value1 = date_value_3 Then
                                stop_flag = stop_flag + 1
                                Exit For

                            End If
                            If date_value1 > date_value_3 Then
                                Exit For

                            End If

                        Next
                        item.SubItems.Add(stop_flag)
                        item.SubItems.Add(data_row3.Item("taa01"))
                    Else
                        If data_row3.Item("taa28") = "تقرير مغلق" Then
                            update_record33("libraa03", "taa23", "2", "taa01", taa01)

                        End If

                    End If
                End If
aac:
                Sppr(i, kk1)
                ' Third slice: 40 to 60.
                ProgressBar1.Value = 40 + ppr * 20 / 100

                Application.DoEvents()
            Next
            ExpandablePanel3.TitleText = "دعم فني " & r + 1
            summation_day = summation_day + r + 1
            Label7.Text = summation_day
            Application.DoEvents()


            ' Fourth band lists records whose latest status is the customer open value. Records
            ' without drarador34 rows go straight to the progress update at aab.
            ListView4.Items.Clear()
            r = -1
            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            r = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & taa01 & "' order by taa18 DESC,taa37 DESC"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 < 0 Then
                    GoTo aab

                End If

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3.Item("taa28") = "تقرير مفتوح عميل" Then


                        r = r + 1
                        item = ListView4.Items.Add(taa01)
                        item.SubItems.Add(data_row1.Item("taa06"))
                        taa02 = data_row1.Item("taa02")
                        Dim taaab As New DateTimePicker
                        taaab.Value = taa02

                        For u = 0 To 1000000000
                            If u = 0 Then
                                stop_flag = 1
                            End If
                            taaab.Value = taaab.Value.AddDays(1)
                            date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                            If date_value1 < date_value_3 Then
                                stop_flag = stop_flag + 1
                            End If
                            If date_value1 = date_value_3 Then
                                stop_flag = stop_flag + 1
                                Exit For

                            End If
                            If date_value1 > date_value_3 Then
                                Exit For

                            End If

                        Next
                        item.SubItems.Add(stop_flag)
                        item.SubItems.Add(data_row3.Item("taa01"))

                    End If
                End If
aab:
                Sppr(i, kk1)
                ' Fourth slice: 60 to 80.
                ProgressBar1.Value = 60 + ppr * 20 / 100
                Application.DoEvents()
            Next
            ExpandablePanel6.TitleText = "عميل " & r + 1
            summation_day = summation_day + r + 1
            Label7.Text = summation_day
            Application.DoEvents()
            ' Fifth band lists records whose latest status is the programming open value, using
            ' the same skip for records without rows.
            ListView5.Items.Clear()
            r = -1
            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            r = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & taa01 & "' order by taa18 DESC,taa37 DESC"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 < 0 Then
                    GoTo aad

                End If
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3.Item("taa28") = "تقرير مفتوح برمجة" Then


                        r = r + 1
                        item = ListView5.Items.Add(taa01)
                        item.SubItems.Add(data_row1.Item("taa06"))
                        taa02 = data_row1.Item("taa02")
                        Dim taaab As New DateTimePicker
                        taaab.Value = taa02

                        For u = 0 To 1000000000
                            If u = 0 Then
                                stop_flag = 1
                            End If
                            taaab.Value = taaab.Value.AddDays(1)
                            date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                            If date_value1 < date_value_3 Then
                                stop_flag = stop_flag + 1
                            End If
                            If date_value1 = date_value_3 Then
                                stop_flag = stop_flag + 1
                                Exit For

                            End If
                            If date_value1 > date_value_3 Then
                                Exit For

                            End If

                        Next
                        item.SubItems.Add(stop_flag)
                        item.SubItems.Add(data_row3.Item("taa01"))

                    End If
                End If
aad:
                Sppr(i, kk1)
                ' This slice is only 10 points wide, 80 to 90, so a ppr of 100 gives 90, where the
                ' installation band begins.
                ProgressBar1.Value = 80 + ppr * 10 / 100
                Application.DoEvents()
            Next

            ExpandablePanel5.TitleText = "برمجة " & r + 1
            summation_day = summation_day + r + 1
            Label7.Text = summation_day
            Application.DoEvents()

            ListView6.Items.Clear()
            r = -1
            ' The installation band runs only for "طلب تركيب". Otherwise the jump to aac3 leaves
            ' ListView6 empty and its title at 0. It lists records with no drarador34 rows, the
            ' same test as the first band, which this choice skips.
            If ComboBoxEx2.Text.Trim <> "طلب تركيب" Then GoTo aac3

            If ComboBoxEx2.Text <> "عرض الكل" Then
                strSQL1 = "select * from libraa03 where taa23='1' and taa22 = '" & Replace(ComboBoxEx2.Text.Trim, "'", "''") & "' order by taa02,taa21 "

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            r = -1
            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)
                taa01 = data_row1.Item("taa01")

                strSQL3 = "select top 1 * from drarador34 where taa03 = '" & taa01 & "' order by taa18 DESC,taa37 DESC"

                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 < 0 Then


                    r = r + 1
                    item = ListView6.Items.Add(taa01)
                    item.SubItems.Add(data_row1.Item("taa06"))
                    taa02 = data_row1.Item("taa02")
                    Dim taaab As New DateTimePicker
                    taaab.Value = taa02

                    For u = 0 To 1000000000
                        If u = 0 Then
                            stop_flag = 1
                        End If
                        taaab.Value = taaab.Value.AddDays(1)
                        date_value1 = Format(taaab.Value, "yyyy/MM/dd")
                        If date_value1 < date_value_3 Then
                            stop_flag = stop_flag + 1
                        End If
                        If date_value1 = date_value_3 Then
                            stop_flag = stop_flag + 1
                            Exit For

                        End If
                        If date_value1 > date_value_3 Then
                            Exit For

                        End If

                    Next
                    item.SubItems.Add(stop_flag)
                    ' These records have no drarador34 row, so an empty text fills the column
                    ' where other bands put that row's taa01.
                    item.SubItems.Add("")


                End If
                Sppr(i, kk1)
                ' This band starts at 90 and covers the last 10 points.
                ProgressBar1.Value = 90 + ppr * 10 / 100
                Application.DoEvents()
            Next
aac3:

            ExpandablePanel4.TitleText = "تركيب " & r + 1
            summation_day = summation_day + r + 1
            Label7.Text = summation_day
            Application.DoEvents()

            ' Exit Sub still runs Finally, which zeroes the bar after a completed refresh.
            Exit Sub


        Catch ex As Exception
            ' A failure in any band stops the remaining bands. Lists already filled keep their
            ' rows.
            MsgBox(txx_01 & " " & ex.Message,
                    MsgBoxStyle.Exclamation, "DorroRio - A4831")
        Finally


            ' Runs after success, the early dooaa1 exit, or a failure.
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0

        End Try

    End Sub


End Class
