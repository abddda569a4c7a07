' Lists calls or reports for a chosen date range in DataGridView1 and lets the user open the
' selected call or report in other forms. ToolStripButton1_Click works in one of two ways. It
' either reads closed reports straight from drarador34 by report date, or it walks each call in
' libraa03 and looks up that call's reports in drarador34. In the second way it derives a status
' code and the latest report's fields, and adds a grid row only when the checked radio button
' admits that status. After a fill the grid gets alternating row colors and row-header numbers.
' MouseUp stores the row's call and report numbers in c_number and u_number, and the context menu
' handlers read those later, so each menu item acts on the row last released on.
Imports System.Data.SqlClient
Public Class Form173
    ''' <summary>
    ''' Passed to ToolStripProfessionalRenderer in Form173_Load as its color table, so MenuColoring
    ''' must derive from ProfessionalColorTable.
    ''' </summary>
    Private mnuColoring As New MenuColoring

    ''' <summary>
    ''' The numbered adapter, data set and data row fields are reused by the search. Each query
    ''' replaces the adapter and data set it uses, so nothing from an earlier search carries over
    ''' except what the code copies into the grid.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As DataSet = New DataSet
    Dim data_set4 As DataSet = New DataSet
    Dim data_set3 As DataSet = New DataSet
    Dim data_set2 As DataSet = New DataSet
    Dim data_set1 As DataSet = New DataSet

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
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim strtdate, enddate, now_date As String
    ''' <summary>
    ''' A picker that is never placed on the form; the search only sets it to the current time so
    ''' now_date can be formatted from it.
    ''' </summary>
    Dim dtq As DateTimePicker = New DateTimePicker

    ''' <summary>
    ''' Adds 200 blank rows so the grid shows striped, numbered empty lines before the first search.
    ''' Both pickers start at the current date.
    ''' </summary>
    Private Sub Form173_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DataGridView1.Rows.Add(200)
        DateTimePicker1.Value = Now()
        DateTimePicker2.Value = Now()
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from the database each time it is clicked. Which branch runs, and
    ''' which calls survive the filter, depends on the radio button that is checked at click time.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim lpr As Integer
            Dim editd As Integer
            ' c_status codes: 0 means no drarador34 row has taa03 equal to the call number, 1 means
            ' reports exist but none is closed, and 2 means at least one report is closed. The
            ' radio-button branches below filter on these values.
            Dim c_status As Integer
            Dim t_number, t_date, r_status, t_status As String
            Cursor = Cursors.WaitCursor

            ' Both picker values are formatted as yyyy/MM/dd strings and passed as query
            ' parameters. Each range check uses >= and <=, so both ends of the range are
            ' inclusive.
            dtq.Value = Now()
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            now_date = Format(dtq.Value, "yyyy/MM/dd")
            ' Clearing first lets the loops below use row indexes from 0. The call-based branch
            ' relies on this, because its lpr counter starts at -1 and assumes the new rows are
            ' the only ones in the grid.
            DataGridView1.Rows.Clear()

            ' Closed-report mode reads drarador34 directly and filters on report date taa18, so it
            ' produces one row per closed report, not one per call. Column20 and Column16 are left
            ' blank.
            If RadioButton6.Checked Then
                r_status = "تقرير مغلق"
                ' Selects every drarador34 row whose taa28 equals the closed-report text, ordered
                ' by taa18, with the date range applied to taa18 and not to any call date.
                strSQL3 = "select * from drarador34 where taa28 = @r_status and taa18 >= @strtdate and taa18 <= @enddate order by taa18"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@r_status", r_status)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                data_set3 = New DataSet

                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so zero rows gives -1 and skips the loop. With 5
                ' reports, kk3 = 4, five grid rows are added, and i runs from 0 to 4.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If Not (kk3 < 0) Then
                    DataGridView1.Rows.Add(kk3 + 1)
                    For i = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(i)
                        ' In this mode the columns carry report fields. Column1 gets the call
                        ' number taa03 and Column15 gets taa28 directly. In the call-based modes
                        ' the same columns carry libraa03 fields, so a column can show different
                        ' data depending on the mode.
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row3("taa03")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row3("taa07")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row3("taa08")
                        DataGridView1.Rows(i).Cells("Column20").Value = ""
                        DataGridView1.Rows(i).Cells("Column4").Value = data_row3("taa05")
                        DataGridView1.Rows(i).Cells("Column5").Value = data_row3("taa06")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row3("taa09")

                        DataGridView1.Rows(i).Cells("Column9").Value = data_row3("taa14")
                        DataGridView1.Rows(i).Cells("Column10").Value = data_row3("taa12")
                        DataGridView1.Rows(i).Cells("Column11").Value = data_row3("taa15")
                        DataGridView1.Rows(i).Cells("Column13").Value = data_row3("taa32")

                        DataGridView1.Rows(i).Cells("Column15").Value = data_row3("taa28")
                        DataGridView1.Rows(i).Cells("Column14").Value = data_row3("taa01")
                        DataGridView1.Rows(i).Cells("Column21").Value = data_row3("taa18")
                        DataGridView1.Rows(i).Cells("Column16").Value = ""
                        DataGridView1.Rows(i).Cells("Column17").Value = data_row3("taa29")

                        DataGridView1.Rows(i).Cells("Column19").Value = data_row3("taa32")
                        DataGridView1.Rows(i).Cells("Column18").Value = data_row3("taa46")
                    Next
                End If
            Else
                ' Call-based modes start from libraa03 calls whose taa02 falls in the range,
                ' sorted by taa02 and then taa05. The grid rows keep that order.
                strSQL1 = "select * from libraa03 where taa02 >= @strtdate and taa02 <= @enddate order by taa02,taa05 "
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                data_set1 = New DataSet

                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' lpr tracks the index of the grid row just added. It rises only when a row passes
                ' the filter, so grid rows stay packed even though j counts every call.
                lpr = -1
                For j = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(j)
                    ' CInt throws on a null or non-numeric taa01. The Catch then shows the
                    ' message, and the grid keeps the rows added so far without the coloring and
                    ' numbering steps.
                    editd = CInt(data_row1("taa01"))
                    ' First query per call: does any report exist for it at all? The number is
                    ' passed as a string and matched against taa03.
                    strSQL3 = "select * from drarador34 where taa03 = @editd"
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@editd", CStr(editd))
                    data_set3 = New DataSet

                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        c_status = 1
                        r_status = "تقرير مغلق"
                        ' Second query: only the closed reports of this call, ordered by taa18, so
                        ' the last row is the one with the greatest taa18.
                        strSQL3 = "select * from drarador34 where taa03 = @editd and taa28 = @r_status order by taa18"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@editd", CStr(editd))
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@r_status", r_status)
                        data_set3 = New DataSet

                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            c_status = 2
                            ' Takes the last row, i.e. the latest closed report, and fills the
                            ' number, date and status cells from it. Rows that tie on taa18 come
                            ' back in no guaranteed order.
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            t_number = data_row3("taa01")
                            t_date = data_row3("taa18")
                            r_status = data_row3("taa28")
                            t_status = data_row3("taa29")
                        Else
                            ' No closed report exists, so the latest report of any status is used
                            ' instead. It is again the last row after sorting by taa18.
                            strSQL5 = "select * from drarador34 where taa03 = @editd order by taa18"
                            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                            data_adapter5.SelectCommand.Parameters.AddWithValue("@editd", CStr(editd))
                            data_set5 = New DataSet

                            data_adapter5.Fill(data_set5)
                            kk5 = data_set5.Tables(0).Rows.Count - 1
                            If kk5 >= 0 Then
                                data_row5 = data_set5.Tables(0).Rows(kk5)
                                data_row3 = data_row5
                                t_number = data_row5("taa01")
                                t_date = data_row5("taa18")
                                r_status = data_row5("taa28")
                                t_status = data_row5("taa29")
                            Else
                                ' This branch only runs if the reports seen by the first query are
                                ' gone by this one. A blank row from the empty result keeps the
                                ' later reads of taa32 and taa46 from failing; they return DBNull.
                                data_row3 = data_set3.Tables(0).NewRow()
                                t_number = ""
                                t_date = ""
                                r_status = ""
                                t_status = ""
                            End If
                            c_status = 1
                        End If
                    Else
                        c_status = 0
                        t_number = ""
                        t_date = ""
                        ' With no report, data_row3 becomes a new blank row of the empty result
                        ' table. The taa32 and taa46 reads further down then yield DBNull, which
                        ' shows as an empty cell, instead of reading a row left over from the
                        ' previous call.
                        data_row3 = data_set3.Tables(0).NewRow()
                        r_status = ""
                        t_status = ""
                    End If
                    ' Each radio branch writes the same cell mapping; they differ only in which
                    ' c_status values they admit. Column15 gets a label derived from c_status,
                    ' while Column16 gets the raw taa28 of the chosen report.
                    If RadioButton5.Checked Then ' كل الاتصالات
                        DataGridView1.Rows.Add()
                        lpr = lpr + 1
                        DataGridView1.Rows(lpr).Cells("Column1").Value = data_row1("taa01")
                        DataGridView1.Rows(lpr).Cells("Column2").Value = data_row1("taa02")
                        DataGridView1.Rows(lpr).Cells("Column3").Value = data_row1("taa05")
                        DataGridView1.Rows(lpr).Cells("Column20").Value = data_row1("taa18")
                        DataGridView1.Rows(lpr).Cells("Column4").Value = data_row1("taa04")
                        DataGridView1.Rows(lpr).Cells("Column5").Value = data_row1("taa06")
                        DataGridView1.Rows(lpr).Cells("Column6").Value = data_row1("taa07")

                        DataGridView1.Rows(lpr).Cells("Column9").Value = data_row1("taa15")
                        DataGridView1.Rows(lpr).Cells("Column10").Value = data_row1("taa16")
                        DataGridView1.Rows(lpr).Cells("Column11").Value = data_row1("taa09")
                        DataGridView1.Rows(lpr).Cells("Column13").Value = data_row1("taa18")
                        ' The row color follows the status: red when there is no report, dark
                        ' green when reports exist but none is closed, black when one is closed.
                        ' Column15 gets the matching label.
                        If c_status = 0 Then
                            DataGridView1.Rows(lpr).Cells("Column15").Value = "لا يوجد تقرير"
                            DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Red
                        ElseIf c_status = 1 Then
                            DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مفتوح"
                            DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.DarkGreen
                        ElseIf c_status = 2 Then
                            DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مغلق"
                            DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Black
                        End If
                        DataGridView1.Rows(lpr).Cells("Column14").Value = t_number
                        DataGridView1.Rows(lpr).Cells("Column21").Value = t_date
                        DataGridView1.Rows(lpr).Cells("Column16").Value = r_status
                        DataGridView1.Rows(lpr).Cells("Column16").Value = r_status
                        DataGridView1.Rows(lpr).Cells("Column17").Value = t_status
                        DataGridView1.Rows(lpr).Cells("Column19").Value = data_row3("taa32")
                        DataGridView1.Rows(lpr).Cells("Column18").Value = data_row3("taa46")
                    ElseIf RadioButton4.Checked Then 'الاتصالات المفتوحة مع او بدون تقرير
                        If c_status = 0 Or c_status = 1 Then
                            ' When ComboBox1 has text, only calls whose chosen report has exactly
                            ' that taa28 are kept. A call with no report has r_status "", so any
                            ' non-empty filter drops it. The GoTo lands on the Next and skips both
                            ' the row and the progress update for this call.
                            If ComboBox1.Text <> "" And ComboBox1.Text <> r_status Then GoTo 595
                            DataGridView1.Rows.Add()
                            lpr = lpr + 1
                            DataGridView1.Rows(lpr).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(lpr).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(lpr).Cells("Column3").Value = data_row1("taa05")
                            DataGridView1.Rows(lpr).Cells("Column20").Value = data_row1("taa18")
                            DataGridView1.Rows(lpr).Cells("Column4").Value = data_row1("taa04")
                            DataGridView1.Rows(lpr).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(lpr).Cells("Column6").Value = data_row1("taa07")

                            DataGridView1.Rows(lpr).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(lpr).Cells("Column10").Value = data_row1("taa16")
                            DataGridView1.Rows(lpr).Cells("Column11").Value = data_row1("taa09")
                            DataGridView1.Rows(lpr).Cells("Column13").Value = data_row1("taa18")

                            If c_status = 0 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "لا يوجد تقرير"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Red
                            ElseIf c_status = 1 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مفتوح"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.DarkGreen
                            ElseIf c_status = 2 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مغلق"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(lpr).Cells("Column14").Value = t_number
                            DataGridView1.Rows(lpr).Cells("Column21").Value = t_date
                            DataGridView1.Rows(lpr).Cells("Column16").Value = r_status

                            DataGridView1.Rows(lpr).Cells("Column17").Value = t_status
                            DataGridView1.Rows(lpr).Cells("Column19").Value = data_row3("taa32")
                            DataGridView1.Rows(lpr).Cells("Column18").Value = data_row3("taa46")
                        End If
                    ElseIf RadioButton3.Checked Then 'الاتصالات مغلقة
                        ' Only calls with at least one closed report are listed, and the cells
                        ' show that latest closed report.
                        If c_status = 2 Then
                            DataGridView1.Rows.Add()
                            lpr = lpr + 1
                            DataGridView1.Rows(lpr).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(lpr).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(lpr).Cells("Column3").Value = data_row1("taa05")
                            DataGridView1.Rows(lpr).Cells("Column20").Value = data_row1("taa18")
                            DataGridView1.Rows(lpr).Cells("Column4").Value = data_row1("taa04")
                            DataGridView1.Rows(lpr).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(lpr).Cells("Column6").Value = data_row1("taa07")

                            DataGridView1.Rows(lpr).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(lpr).Cells("Column10").Value = data_row1("taa16")
                            DataGridView1.Rows(lpr).Cells("Column11").Value = data_row1("taa09")
                            DataGridView1.Rows(lpr).Cells("Column13").Value = data_row1("taa18")

                            If c_status = 0 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "لا يوجد تقرير"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Red
                            ElseIf c_status = 1 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مفتوح"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.DarkGreen
                            ElseIf c_status = 2 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مغلق"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(lpr).Cells("Column14").Value = t_number
                            DataGridView1.Rows(lpr).Cells("Column21").Value = t_date
                            DataGridView1.Rows(lpr).Cells("Column16").Value = r_status

                            DataGridView1.Rows(lpr).Cells("Column17").Value = t_status
                            DataGridView1.Rows(lpr).Cells("Column19").Value = data_row3("taa32")
                            DataGridView1.Rows(lpr).Cells("Column18").Value = data_row3("taa46")
                        End If
                    ElseIf RadioButton1.Checked Then ' الاتصالات المفتوحة بدون تقرير
                        ' Only calls with no report at all are listed, so the report-derived cells
                        ' stay empty.
                        If c_status = 0 Then
                            DataGridView1.Rows.Add()
                            lpr = lpr + 1
                            DataGridView1.Rows(lpr).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(lpr).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(lpr).Cells("Column3").Value = data_row1("taa05")
                            DataGridView1.Rows(lpr).Cells("Column20").Value = data_row1("taa18")
                            DataGridView1.Rows(lpr).Cells("Column4").Value = data_row1("taa04")
                            DataGridView1.Rows(lpr).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(lpr).Cells("Column6").Value = data_row1("taa07")

                            DataGridView1.Rows(lpr).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(lpr).Cells("Column10").Value = data_row1("taa16")
                            DataGridView1.Rows(lpr).Cells("Column11").Value = data_row1("taa09")
                            DataGridView1.Rows(lpr).Cells("Column13").Value = data_row1("taa18")
                            If c_status = 0 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "لا يوجد تقرير"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Red
                            ElseIf c_status = 1 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مفتوح"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.DarkGreen
                            ElseIf c_status = 2 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مغلق"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(lpr).Cells("Column14").Value = t_number
                            DataGridView1.Rows(lpr).Cells("Column21").Value = t_date
                            DataGridView1.Rows(lpr).Cells("Column16").Value = r_status

                            DataGridView1.Rows(lpr).Cells("Column17").Value = t_status
                            DataGridView1.Rows(lpr).Cells("Column19").Value = data_row3("taa32")
                            DataGridView1.Rows(lpr).Cells("Column18").Value = data_row3("taa46")
                        End If
                    ElseIf RadioButton2.Checked Then ' الاتصالات المفتوحة مع تقرير
                        ' Only calls with reports but none closed are listed. The ComboBox1 filter
                        ' is then matched against the taa28 of the latest report.
                        If c_status = 1 Then
                            If ComboBox1.Text <> "" And ComboBox1.Text <> r_status Then GoTo 595
                            DataGridView1.Rows.Add()
                            lpr = lpr + 1
                            DataGridView1.Rows(lpr).Cells("Column1").Value = data_row1("taa01")
                            DataGridView1.Rows(lpr).Cells("Column2").Value = data_row1("taa02")
                            DataGridView1.Rows(lpr).Cells("Column3").Value = data_row1("taa05")
                            DataGridView1.Rows(lpr).Cells("Column20").Value = data_row1("taa18")
                            DataGridView1.Rows(lpr).Cells("Column4").Value = data_row1("taa04")
                            DataGridView1.Rows(lpr).Cells("Column5").Value = data_row1("taa06")
                            DataGridView1.Rows(lpr).Cells("Column6").Value = data_row1("taa07")

                            DataGridView1.Rows(lpr).Cells("Column9").Value = data_row1("taa15")
                            DataGridView1.Rows(lpr).Cells("Column10").Value = data_row1("taa16")
                            DataGridView1.Rows(lpr).Cells("Column11").Value = data_row1("taa09")
                            DataGridView1.Rows(lpr).Cells("Column13").Value = data_row1("taa18")
                            If c_status = 0 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "لا يوجد تقرير"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Red
                            ElseIf c_status = 1 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مفتوح"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.DarkGreen
                            ElseIf c_status = 2 Then
                                DataGridView1.Rows(lpr).Cells("Column15").Value = "تقرير مغلق"
                                DataGridView1.Rows(lpr).DefaultCellStyle.ForeColor = Color.Black
                            End If
                            DataGridView1.Rows(lpr).Cells("Column14").Value = t_number
                            DataGridView1.Rows(lpr).Cells("Column21").Value = t_date
                            DataGridView1.Rows(lpr).Cells("Column16").Value = r_status

                            DataGridView1.Rows(lpr).Cells("Column17").Value = t_status
                            DataGridView1.Rows(lpr).Cells("Column19").Value = data_row3("taa32")
                            DataGridView1.Rows(lpr).Cells("Column18").Value = data_row3("taa46")
                        End If
                    End If
                    ' Sppr gets the current index and the last index of the call loop, then
                    ' ProgressBar1 takes ppr. This runs for calls the radio filter rejected, not
                    ' only for added rows.
                    Sppr(j, kk1) : ProgressBar1.Value = ppr
595:            Next
            End If
            ' Runs only when the search finishes without an exception, because the Catch jumps
            ' past both calls.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' Style 48 shows the message with the exclamation icon. The caption code tells this
            ' handler apart from the others in the form.
            MsgBox(ex.Message, 48, "DorroRio - A4245")
        Finally
            ' Restores the cursor and empties the progress bar whether the search succeeded or
            ' failed.
            Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub

    ''' <summary>
    ''' Puts a 1-based number in each row header, skipping the new-row placeholder. With three data
    ''' rows plus the placeholder, the headers read 1, 2, 3 and the placeholder stays blank. The
    ''' header width is set on DataGridView1 whatever grid is passed in.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            Dim RowIndex As Integer
            DataGridView1.RowHeadersWidth = 62
            RowIndex = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = RowIndex.ToString
                    RowIndex += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Paints rows Lavender and Ivory in turn, starting with Lavender at index 0, and i1 holds the
    ''' color of the previous row. For rows 0, 1, 2 and 3 the colors are Lavender, Ivory, Lavender,
    ''' Ivory. An empty grid gives t = -1 and nothing runs. Only BackColor is set, so the ForeColor
    ''' chosen by status stays.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim i1 As Integer
        Try
            Dim j As Integer
            Dim t As Integer
            t = dgv.Rows.Count - 1
            For j = 0 To t
                If j = 0 Then
                    dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                    i1 = 1
                Else
                    If i1 = 1 Then
                        dgv.Rows(j).DefaultCellStyle.BackColor = Color.Ivory
                        i1 = 0
                    Else
                        dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                        i1 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2135")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Column9 and Column13 are shown or hidden together and follow the check box state.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Column9.Visible = True
            Column13.Visible = True
        Else
            Column9.Visible = False
            Column13.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs only when RadioButton4 becomes checked; it empties ComboBox1 and locks it.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            ComboBox1.Text = ""
            ComboBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Empties ComboBox1 but leaves it enabled, so in this mode the user can type or pick a status
    ''' filter before searching.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            ComboBox1.Text = ""
            ComboBox1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Set by the grid's MouseUp and read by the menu item handlers, so a menu click acts on the
    ''' row last released on.
    ''' </summary>
    Dim c_number As Integer
    Dim u_number As Integer
    ''' <summary>
    ''' CurrentRow is read, so the row that counts is the grid's current row. A Nothing current row
    ''' throws, and the Catch shows the message.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            Dim dx As Integer
            dx = DataGridView1.CurrentRow.Index.ToString
            ' Val turns an empty or non-numeric cell into 0, so blank rows give 0 and trigger the
            ' early exit. c_number is already updated when the exit happens, but the menu texts
            ' keep their old numbers.
            c_number = Val(DataGridView1.Rows(dx).Cells("Column1").Value)
            If c_number <= "0" Then Exit Sub
            ToolStripMenuItem1.Text = " فتح الاتصال " & c_number
            ToolStripMenuItem3.Text = " عرض سجل الاتصال رقم " & c_number

            ' The report number comes from Column14. When it is not positive, ToolStripMenuItem2
            ' shows no number, and its click handler opens nothing.
            u_number = Val(DataGridView1.Rows(dx).Cells("Column14").Value)
            If u_number <= "0" Then
                ToolStripMenuItem2.Text = " فتح التقرير "
            Else
                ToolStripMenuItem2.Text = " فتح التقرير " & u_number
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4277")
        End Try
    End Sub

    ''' <summary>
    ''' An empty Column14 means no report number is known for the row. The call number is then
    ''' handed to Form151 through ff151_number. Otherwise the report number goes to Form168 through
    ''' ff168_number.
    ''' </summary>
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Dim xx As Integer
        Dim x1 As String
        xx = DataGridView1.CurrentRow.Index.ToString
        x1 = DataGridView1.Rows(xx).Cells("Column14").Value
        If x1 = "" Then
            x1 = DataGridView1.Rows(xx).Cells("Column1").Value
            ff151_number = x1
            Dim Button As New Form151
            Button.Show()
        Else
            If x1 <= "0" Then x1 = 1
            ff168_number = x1
            Dim Button As New Form168
            Button.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ff151_number = c_number
        Dim Button As New Form151
        Button.Show()
    End Sub

    ''' <summary>
    ''' Opens Form168 only for a positive report number, with ff168_c_number cleared to 0.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If u_number <= 0 Then
        Else
            ff168_number = u_number
            ff168_c_number = 0
            Dim Button As New Form168
            Button.Show()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' TextBox3 and dooff2 are set before Show, so both values are in place when the form is
        ' displayed.
        Dim Button As New Form2
        Button.TextBox3.Text = c_number
        dooff2 = 2
        Button.Show()
    End Sub

    ''' <summary>
    ''' The reverse of ToolStripMenuItem2: ff168_number is 0 and ff168_c_number carries the call
    ''' number.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        ff168_number = 0
        ff168_c_number = c_number
        Dim Button As New Form168
        Button.Show()
    End Sub

    ''' <summary>
    ''' This handler runs on every change of RadioButton1, both checking and unchecking, and each
    ''' time it empties and disables ComboBox1.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ComboBox1.Text = ""
        ComboBox1.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Moves only the start of the range to ffdate and leaves the end as it is.
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now()
    End Sub

    ''' <summary>
    ''' Shifts the start forward one day and sets the end to the same value, giving a single-day
    ''' range. A start on day 10 becomes day 11 to day 11.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    ''' <summary>
    ''' Same as the forward button but one day back: a start on day 10 becomes day 9 to day 9.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub
End Class
