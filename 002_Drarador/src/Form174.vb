' Shows a per-day report over the range picked in DateTimePicker1 to DateTimePicker2: one grid row
' per date, holding record counts and minute totals read through the connection CSUD. The Load
' handler fills the technician filter in ComboBox2 from the employee table. ToolStripButton1 then
' rebuilds the grid from those choices, querying libraa03 once and drarador34 six times for each
' day. The counts go into cells and the minute sums are formatted as hours and minutes by g_oher.
' Once the loop ends, the shared helpers re-apply alternating row colours and row numbers, and
' Fridays are marked orange.
Imports System.Data.SqlClient
Public Class Form174
    Dim mnuColoring As New MenuColoring()
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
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
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim todydate As String
    Dim strtdate As String
    Dim enddate As String
    Dim now_date As String
    ''' <summary>
    ''' Set by g_oher as a side effect; it holds the last "HH:MM" string that g_oher produced.
    ''' </summary>
    Dim ttt3 As String
    '____________________________________________ AutoNumberDataGridRows _________________________________________
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim rowId = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowId.ToString()
                    rowId = rowId + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2137")
        End Try
    End Sub
    '_________________________________________ coloring_rows_DataGridView ____________________________________
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim kss As Integer
        Try
            For mn = 0 To dgv.Rows.Count - 1
                If mn = 0 Then
                    dgv.Rows(mn).DefaultCellStyle.BackColor = Color.Lavender
                    kss = 1
                Else
                    If kss = 1 Then
                        dgv.Rows(mn).DefaultCellStyle.BackColor = Color.Ivory
                        kss = 0
                    Else
                        dgv.Rows(mn).DefaultCellStyle.BackColor = Color.Lavender
                        kss = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2135")
        End Try
    End Sub
    '___________________________________________________________ Form174_Load ________________________________________
    Private Sub Form174_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim h1 As String
        Dim h2 As String
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Pre-fills 200 blank rows so the grid looks populated, with colours and numbers,
            ' before any report is run.
            DataGridView1.Rows.Add(200)
            ' The string has no year, so CDate takes the current year. "01/01" is January 1 in
            ' both month-first and day-first cultures, so the default range runs from the start of
            ' this year to today.
            DateTimePicker1.Value = CDate("01/01")
            DateTimePicker2.Value = Now
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox2.Items.Clear()
            ' Rows come sorted by nan, so equal names sit next to each other. This lets the loop
            ' drop duplicates just by comparing each name with the one before it (h2).
            strSQL2 = "select * from employee where agent = '2' order by nan"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For jj = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(jj)
                ' The first row also adds an empty entry, which ToolStripButton1 reads as "no
                ' technician filter". If the query returns no rows, the combo stays empty, and its
                ' text is still "", which means no filter.
                If jj = 0 Then
                    h1 = data_row2("nan")
                    ComboBox2.Items.Add("")
                    ComboBox2.Items.Add(h1)
                    h2 = h1
                Else
                    h1 = data_row2("nan")
                    If h1 <> h2 Then
                        ComboBox2.Items.Add(h1)
                        h2 = h1
                    End If
                End If
            Next
            ComboBox2.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4246")
        End Try
    End Sub
    '_________________________________________ ToolStripButton1_Click ________________________________________
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' These locals hide the form-level fields of the same names, so the form fields keep their
        ' old values. tt3 and tt4 hold the day's summed taa20 and taa33 minutes, and kk2 holds the
        ' day's total record count.
        Dim kk1 As Integer
        Dim kk2 As Integer
        Dim kk3 As Integer
        Dim kk4 As Integer
        Dim kk5 As Integer
        Dim kk6 As Integer
        Dim tt3 As Integer
        Dim tt4 As Integer
        Dim tt5 As Integer
        Dim tt6 As Integer
        Try
            ' A picker that is never shown, used only as a date counter that steps one day at a
            ' time from the start date.
            Dim dtp12 As New DateTimePicker
            Cursor = Cursors.WaitCursor
            DataGridView1.Rows.Clear()
            dtp12.Value = DateTimePicker1.Value
            ' enddate must use the same "yyyy/MM/dd" pattern as todydate, because the loop stops
            ' on string comparison. If DateTimePicker1 is later than DateTimePicker2, only the
            ' start date is shown.
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' One pass per calendar day. Row hh is the row just added, so each cell write targets
            ' the current day's row. The upper bound of 50000 caps the loop, which normally ends
            ' at the date test at the bottom.
            For hh = 0 To 50000
                DataGridView1.Rows.Add()
                If hh > 0 Then
                    dtp12.Value = dtp12.Value.AddDays(1)
                End If
                ' Day totals are reset here because they add up across all six categories below.
                tt3 = 0
                kk2 = 0
                tt4 = 0
                todydate = Format(dtp12.Value, "yyyy/MM/dd")
                DataGridView1.Rows(hh).Cells("Column1").Value = todydate
                DataGridView1.Rows(hh).Cells("Column13").Value = Format(dtp12.Value, "dddd")
                ' An empty ComboBox2 counts every record for the date. Otherwise libraa03 rows are
                ' limited by taa18, and drarador34 rows by taa32, to the chosen name.
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from libraa03 where taa02 = '" & todydate & "' "
                Else
                    strSQL3 = "select * from libraa03 where taa02 = '" & todydate & "' and taa18 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk1 = kk3 + 1
                Else
                    kk1 = 0
                End If
                ' Column3 shows only the libraa03 count; it is not added into the kk2 total.
                DataGridView1.Rows(hh).Cells("Column3").Value = kk1
                If ComboBox2.Text = "" Then
                    ' Each of the six blocks below queries one taa16 value, '1' to '6', and writes
                    ' its row count into Column4, 5, 6, 7, 8 and 12 in that order. All six blocks
                    ' add their taa20 and taa33 values to the same tt3 and tt4. Val turns a
                    ' non-numeric value into 0.
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '1'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '1' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk4 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk4 = 0
                End If
                ' Running total of drarador34 records for the day across the six categories; it
                ' ends up in Column9.
                kk2 = kk2 + kk4
                DataGridView1.Rows(hh).Cells("Column4").Value = kk4
                '_______________________________________________________________________________________________
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '2'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '2' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk5 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk5 = 0
                End If
                kk2 = kk2 + kk5
                DataGridView1.Rows(hh).Cells("Column5").Value = kk5
                '_______________________________________________________________________________________________
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '3'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '3' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk6 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk6 = 0
                End If
                kk2 = kk2 + kk6
                DataGridView1.Rows(hh).Cells("Column6").Value = kk6
                '_______________________________________________________________________________________________
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '4'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '4' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk1 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk1 = 0
                End If
                kk2 = kk2 + kk1
                DataGridView1.Rows(hh).Cells("Column7").Value = kk1
                '_______________________________________________________________________________________________
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '5'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '5' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk5 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk5 = 0
                End If
                kk2 = kk2 + kk5
                DataGridView1.Rows(hh).Cells("Column8").Value = kk5
                '_______________________________________________________________________________________________
                If ComboBox2.Text = "" Then
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '6'"
                Else
                    strSQL3 = "select * from drarador34 where taa18 = '" & todydate & "' and taa16 = '6' and taa32 = @tech"
                End If
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    kk4 = kk3 + 1
                    For jj = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(jj)
                        tt3 = tt3 + Val(data_row3("taa20"))
                        tt4 = tt4 + Val(data_row3("taa33"))
                    Next
                Else
                    kk4 = 0
                End If
                kk2 = kk2 + kk4
                DataGridView1.Rows(hh).Cells("Column12").Value = kk4
                DataGridView1.Rows(hh).Cells("Column9").Value = kk2
                '___________________________________________________________________________________________

                DataGridView1.Rows(hh).Cells("Column10").Value = g_oher(tt3)
                DataGridView1.Rows(hh).Cells("Column2").Value = g_oher(tt4)
                DataGridView1.Rows(hh).Cells("Column11").Value = g_oher(tt4 + tt3)
                tt5 = tt4 + tt3

                ' VB converts "540" to a number here, so the comparison is numeric. Above 540
                ' minutes, Column14 shows the excess and the row text turns red: for example, 600
                ' minutes gives tt6 = 60, shown as "01:00". From 271 to 540 minutes the excess is
                ' "00:00" and the default text colour stays. At 270 or below the text is dark
                ' green.
                If tt5 > "540" Then
                    tt6 = tt5 - 540
                    DataGridView1.Rows(hh).Cells("Column14").Value = g_oher(tt6)
                    DataGridView1.Rows(hh).DefaultCellStyle.ForeColor = Color.Red
                Else
                    If tt5 > "270" Then
                        DataGridView1.Rows(hh).Cells("Column14").Value = "00:00"
                    Else
                        DataGridView1.Rows(hh).DefaultCellStyle.ForeColor = Color.DarkGreen
                        DataGridView1.Rows(hh).Cells("Column14").Value = "00:00"
                    End If
                End If

                ' Zero-padded year/month/day strings sort in the same order as the dates, so a
                ' plain string comparison finds the end date. The end day is written before the
                ' loop exits, so it is included in the report.
                If todydate >= enddate Then
                    Exit For
                End If
            Next
            ' The rebuilt rows need their colours and numbers re-applied, and this must happen
            ' before the Friday pass so that orange overrides the alternating background.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            '___________________________________________________________________________________
            Try
                For hh = 0 To DataGridView1.Rows.Count - 1
                    ' Checks the day name against both Friday spellings, so the marking works
                    ' whichever culture Format used for "dddd". Any error in this pass is
                    ' swallowed, so the grid still shows without the marking.
                    If DataGridView1.Rows(hh).Cells("Column13").Value = "الجمعة" Or _
                         DataGridView1.Rows(hh).Cells("Column13").Value = "Friday" Then
                        DataGridView1.Rows(hh).DefaultCellStyle.BackColor = Color.Orange
                    End If
                Next
            Catch ex As Exception
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A4247")
        Finally
            ' Restores the cursor whether the report finished or failed.
            Cursor = Cursors.Default
        End Try
    End Sub
    '________________________________________ g_oher _____________________________________________
    Function g_oher(ByVal t1 As Integer)
        Dim ahd1 As Integer
        Dim sah As Integer
        Dim sah1 As String
        Dim thaw1 As String
        Try
            ahd1 = t1
            sah = 0
            For hu44 = 0 To 50000
                If ahd1 < 60 Then
                    Exit For
                Else
                    ahd1 = ahd1 - 60
                    sah = sah + 1
                End If

            Next
            ' VB converts "9" to a number here, so this is a numeric test for a single digit.
            If sah <= "9" Then
                sah1 = "0" & sah
            Else

                sah1 = sah
            End If
            If ahd1 <= "9" Then
                thaw1 = "0" & ahd1
            Else

                thaw1 = ahd1
            End If
            ttt3 = sah1 & ":" & thaw1
            Return ttt3
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    '_________________________________________ ToolStripButton3_Click ________________________________________

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Closing the form throws away the grid; nothing is saved.
        Me.Close()
    End Sub
End Class
