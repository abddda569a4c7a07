' Lists maintenance report records from the drarador38 table in a grid, filtered by a date range,
' by an employee or by a single report number, and adds up two minute columns as hours:minutes
' totals. Load fills the employee list and a blank numbered grid. ToolStripButton1 runs the search
' and fills the grid and the three total labels. Grid clicks and mouse-ups store the selected
' report number in mhm, which the menu item uses to open Form213. ToolStripButton2 copies the
' filled grid rows, with a header record, into caltevik and opens Form76. It needs a search first,
' since it reads the grid and the search's date range.
Imports System.Data.SqlClient

Public Class Form94
    ''' <summary>
    ''' Colour table handed to the toolstrip's professional renderer on load, which gives the
    ''' toolstrip its menu colours.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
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
    Dim data_row As DataRow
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
    ''' <summary>
    ''' Report number taken from column 1 of the clicked or current row. The grid events write it
    ''' and ToolStripMenuItem1_Click reads it, so it keeps the last value until another row is
    ''' picked.
    ''' </summary>
    Dim mhm As String
    ''' <summary>
    ''' Index of the last filled grid row, set by lap_datagridveiw1 just before printing. It is -1
    ''' when the first row is empty, and the print loop then writes nothing.
    ''' </summary>
    Public cr11 As Integer
    ''' <summary>
    ''' Start of the last searched range as yyyy/MM/dd text, set by ToolStripButton1_Click. The
    ''' print step reads it again, so it is unset until a search has run.
    ''' </summary>
    Public strtdate As String
    Public enddate As String

    ''' <summary>
    ''' Sets mhm from the clicked row, then opens whatever report mhm holds.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' A header click has a negative RowIndex, so mhm keeps its earlier value and that report
        ' is opened again.
        If e.RowIndex >= 0 Then mhm = CStr(DataGridView1.Item(1, e.RowIndex).Value)
        ToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click

        If mhm <> "" Then
            ' mhm must hold a number here, because CInt fails on any other text. An empty mhm
            ' skips the block and opens nothing.
            ff208_number2 = CInt(mhm)
            Dim frm As New Form213
            frm.Show()
        End If

    End Sub

    Private Sub Form94_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' ToolStripProfessionalRenderer takes a ProfessionalColorTable, so mnuColoring
            ' supplies the colours used to draw the toolstrip.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name

            DateTimePicker1.Value = Now
            ' The start picker is set from the text "01/01", while the end picker below is set to
            ' now. The default range therefore runs from that parsed date to today.
            DateTimePicker1.Value = "01/01"
            DateTimePicker2.Value = Now

            ' If ff208_number1 is below 1, the grid gets 250 blank, striped, numbered rows so it
            ' looks filled before any search. Otherwise the flag is reset to 0 and the grid is
            ' left as it is.
            If ff208_number1 < 1 Then
                DataGridView1.Rows.Clear()
                DataGridView1.Rows.Add(250)
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
            Else
                ff208_number1 = 0
            End If

            Dim n_emp As String
            Dim old_emp As String
            ComboBox2.Items.Clear()
            ' The query is ordered by nan, so equal names come out next to each other. Comparing
            ' each name only with the one before is then enough to add each name once.
            strSQL2 = "select * from employee where agent = '2' order by nan"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For a = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(a)
                ' The first row also adds an empty entry at the top, so the user can clear the
                ' employee filter. If the query returns no rows, the loop never runs and the list
                ' stays completely empty.
                If a = 0 Then
                    n_emp = data_row2.Item("nan")
                    ComboBox2.Items.Add("")
                    ComboBox2.Items.Add(n_emp)
                    old_emp = n_emp
                Else
                    n_emp = data_row2.Item("nan")
                    If n_emp <> old_emp Then
                        ComboBox2.Items.Add(n_emp)
                        old_emp = n_emp
                    End If
                End If

            Next a
            ComboBox2.Text = ""


        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A4664")

        End Try

    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp

        Try

            If DataGridView1.Rows.Count < -1 Then Exit Sub

            Dim col32 As Integer
            Dim ccc As Integer
            Try
                col32 = DataGridView1.CurrentCell.ColumnIndex
                ' If no cell is current, CurrentCell or CurrentRow is Nothing and the inner Catch
                ' leaves the handler quietly. The row index goes through text and back to Integer
                ' by implicit conversion.
                ccc = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception : Exit Sub : End Try

            Try
                mhm = CStr(DataGridView1.Item(1, ccc).Value)
            Catch ex As Exception : Exit Sub : End Try

            ' The menu caption shows the picked report number, or only the plain label when column
            ' 1 is empty. This way the user sees which report ToolStripMenuItem1 will open.
            If mhm = "" Then
                ToolStripMenuItem1.Text = "إظهار"
            Else
                ToolStripMenuItem1.Text = "إظهار تقرير صيانة " & mhm
            End If

        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A4761")

        End Try

    End Sub

    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)

        Try

            ' Widens the row headers so the row numbers written below fit.
            dgv.RowHeadersWidth = 62
            Dim index As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows

                ' The placeholder new row at the bottom gets no number, so numbering runs 1 to the
                ' count of real rows.
                If Not row.IsNewRow Then

                    row.HeaderCell.Value = index.ToString
                    index = index + 1

                End If

            Next

        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")

        End Try

    End Sub

    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)

        Dim g As Integer
        Dim r1 As Integer

        Try
            ' The g flag alternates the colours: row 0 is Lavender, row 1 Ivory, row 2 Lavender
            ' and so on. In effect, even rows are Lavender and odd rows are Ivory.
            For r1 = 0 To dgv.Rows.Count - 1
                If r1 = 0 Then
                    dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                    g = 1
                Else
                    If g = 1 Then
                        dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Ivory
                        g = 0
                    Else
                        dgv.Rows(r1).DefaultCellStyle.BackColor = Color.Lavender
                        g = 1
                    End If

                End If
            Next r1

        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")

        End Try

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        Me.Close()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            DataGridView1.Rows.Clear()

            ' The zero-padded, year-first yyyy/MM/dd form makes text order follow date order. With
            ' taa31 stored the same way, the >= and <= tests bound the range by date.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' There are three cases. With no employee and no report number, the search uses the
            ' date range only. With only a report number, it matches taa03 and ignores the dates.
            ' In every other case it matches employee taa50 inside the date range. The TextBox1
            ' and ComboBox2 handlers clear each other, so usually only one filter is set.
            If ComboBox2.Text = "" And TextBox1.Text.Trim = "" Then
                strSQL3 = "select * from drarador38 where taa31 >= @strtdate and taa31 <= @enddate order by taa31,taa32"
            Else
                If ComboBox2.Text = "" And TextBox1.Text.Trim <> "" Then
                    strSQL3 = "select * from drarador38 where taa03 = @taa03 order by taa31,taa32"
                Else
                    strSQL3 = "select * from drarador38 where taa50 = @taa50 and taa31 >= @strtdate and taa31 <= @enddate order by taa31,taa32"
                End If
            End If

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' All four parameters are added whatever query was chosen, and each query uses only
            ' the names it contains.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            ' The report number is normalised through Val and CStr. For example, " 0012 " becomes
            ' "12", and text with no leading digits becomes "0".
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(Val(TextBox1.Text.Trim)))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa50", ComboBox2.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' An empty result still gets 250 blank rows, so the grid looks the same as after load.
            ' Otherwise the grid gets exactly one row per record.
            If kk3 < 0 Then
                DataGridView1.Rows.Add(250)
            Else
                DataGridView1.Rows.Add(kk3 + 1)
            End If

            Dim mosa As String = "0"
            Dim mosh As Object = "0"
            Dim moksa1 As Integer = 0
            Dim moksa2 As Integer = 0
            Dim moktsa As Integer = 0

            For a = 0 To kk3

                data_row3 = data_set3.Tables(0).Rows(a)
                DataGridView1.Rows(a).Cells("Column14").Value = data_row3.Item("taa08")
                DataGridView1.Rows(a).Cells("Column15").Value = data_row3.Item("taa01")
                DataGridView1.Rows(a).Cells("Column23").Value = data_row3.Item("taa31")
                DataGridView1.Rows(a).Cells("Column24").Value = data_row3.Item("taa32")

                DataGridView1.Rows(a).Cells("Column15").Value = data_row3.Item("taa01")
                DataGridView1.Rows(a).Cells("Column13").Value = data_row3.Item("taa04")
                DataGridView1.Rows(a).Cells("Column9").Value = data_row3.Item("taa03")
                DataGridView1.Rows(a).Cells("Column10").Value = data_row3.Item("taa05")


                ' Each code field is turned into a fixed Arabic label: taa14 codes 1 to 4, taa15
                ' codes N, U and A, and taa47 codes 1 to 3. Any other code leaves that cell empty.
                If data_row3.Item("taa14") = "1" Then
                    DataGridView1.Rows(a).Cells("Column1").Value = "صيانة خارجية"
                ElseIf data_row3.Item("taa14") = "2" Then
                    DataGridView1.Rows(a).Cells("Column1").Value = "صيانة داخلية"
                ElseIf data_row3.Item("taa14") = "3" Then
                    DataGridView1.Rows(a).Cells("Column1").Value = "تحكم عن بعد - انترنيت"
                ElseIf data_row3.Item("taa14") = "4" Then
                    DataGridView1.Rows(a).Cells("Column1").Value = "هاتف"
                End If

                If data_row3.Item("taa15") = "N" Then
                    DataGridView1.Rows(a).Cells("Column2").Value = "زيارة دورية"
                ElseIf data_row3.Item("taa15") = "U" Then
                    DataGridView1.Rows(a).Cells("Column2").Value = "زيارة طارئة"
                ElseIf data_row3.Item("taa15") = "A" Then
                    DataGridView1.Rows(a).Cells("Column2").Value = "زيارة عادية"
                End If

                DataGridView1.Rows(a).Cells("Column3").Value = data_row3.Item("taa16")
                DataGridView1.Rows(a).Cells("Column4").Value = data_row3.Item("taa45")
                DataGridView1.Rows(a).Cells("Column5").Value = data_row3.Item("taa46")

                If data_row3.Item("taa47") = "1" Then
                    DataGridView1.Rows(a).Cells("Column6").Value = "تقرير مغلق"
                ElseIf data_row3.Item("taa47") = "2" Then
                    DataGridView1.Rows(a).Cells("Column6").Value = "تقرير مفتوح صيانة"
                ElseIf data_row3.Item("taa47") = "3" Then
                    DataGridView1.Rows(a).Cells("Column6").Value = "تقرير مفتوح عميل"
                End If

                DataGridView1.Rows(a).Cells("Column7").Value = data_row3.Item("taa48")
                DataGridView1.Rows(a).Cells("Column8").Value = data_row3.Item("taa50")
                DataGridView1.Rows(a).Cells("Column11").Value = data_row3.Item("taa55")

                ' Val reads the leading number of each value, so a field without one adds 0. The
                ' result is converted to Integer to keep a running total of minutes.
                moksa1 = moksa1 + Val(data_row3.Item("taa55")) 'مدة العمل كرقم
                DataGridView1.Rows(a).Cells("Column12").Value = data_row3.Item("taa56")
                moksa2 = moksa2 + Val(data_row3.Item("taa56")) 'مدة التكلات كرقم

            Next a
            ' moood takes its argument ByRef and reduces it in place, so the total is passed
            ' through the copy moktsa. This keeps moksa1 and moksa2 intact for the combined total
            ' further down.
            moktsa = moksa1
            ' For example, 135 minutes gives Fix(135/60) = 2, then moood(135, 60) = "15", so the
            ' label shows "2:15". A total of 7 takes the else branch and shows "00:07". Hours are
            ' not zero-padded, so 65 minutes shows "1:05".
            If moksa1 > 59 Then
                mosa = Fix(moksa1 / 60) & ":"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            Else
                mosa = "00:"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            End If

            Label3.Text = mosa

            moktsa = moksa2
            If moksa2 > 59 Then
                mosa = Fix(moksa2 / 60) & ":"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            Else
                mosa = "00:"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            End If

            Label8.Text = mosa

            ' The third label shows the sum of both minute totals, formatted the same way.
            moktsa = moksa1 + moksa2
            If moktsa > 59 Then
                mosa = Fix(moktsa / 60) & ":"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            Else
                mosa = "00:"
                mosh = moood(moktsa, 60)
                mosa = mosa & mosh
            End If

            Label10.Text = mosa

            ' Striping and numbering run again because Rows.Clear and Rows.Add replaced every row.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4665")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' moood returns lf modulo ri as text of at least two digits, by subtracting ri until lf drops
    ''' below ri. Because lf is ByRef, the caller's variable is left holding that remainder. For
    ''' example, moood(135, 60) leaves 15 and returns "15", and 5 returns "05".
    ''' </summary>
    Function moood(ByRef lf As Integer, ByRef ri As Integer)

        Do While lf >= ri
            lf = lf - ri
        Loop

        Dim lf1 As String
        If lf < 10 Then
            lf1 = 0 & lf
        Else
            lf1 = lf
        End If

        Return lf1

    End Function

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        ' Resets the start date to the value held in ffdate.
        DateTimePicker1.Value = ffdate

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        DateTimePicker2.Value = Now

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Moves the start date one day forward and sets the end date to match, so the range covers
        ' a single day. For example, a start of the 10th becomes the 10th to the 10th after one
        ' press from the 9th.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(+1)
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Moves the start date one day back and sets the end date to match, so the range again
        ' covers a single day.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try

            ' cr11 has to be counted first, because the insert loop below runs from row 0 to cr11.
            lap_datagridveiw1()

            ' The column name "hamza40" and tarkhname are the same pair that each insert below
            ' writes into that position: tarkhname is placed after the 39 hamza fields instead of
            ' hamza40.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim cop As String
            ' Either check being true, bas63 empty or 0, puts a fixed Arabic caption into cop. Any
            ' other value leaves cop empty, and cop is passed to every inserted row.
            If bas63 = "" Then
                cop = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                cop = "برنامج ليبرا للمحاسبة"
            Else
                cop = ""
            End If

            Dim x62 As String = "سجل تقارير الصيانة"

            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", x62)
            ' Appending "" turns a Nothing user_name into an empty string, so the parameter always
            ' has a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            Dim ghi10 As Integer
            Dim ghi20 As Integer

            ' Each filled grid row becomes one caltevik record. ghi20 is its 1-based serial
            ' number, so row 0 is written as 1.
            For ghi10 = 0 To cr11
                ghi20 = ghi10 + 1
                ' The header fields from hamzatt are copied only when exactly one matching record
                ' exists (kk3 = 0). If there are none or several, the else branch writes the same
                ' row with blank header fields.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik",
                                          data_row.Item("hamza1"),
                                          data_row.Item("hamza2"),
                                          data_row.Item("hamza3"),
                                          data_row.Item("hamza4"),
                                          data_row.Item("hamza5"),
                                          data_row.Item("hamza6"),
                                          data_row.Item("hamza7"),
                                          data_row.Item("hamza8"),
                                          data_row.Item("hamza9"),
                                          data_row.Item("hamza10"),
                                          data_row.Item("hamza11"),
                                          data_row.Item("hamza12"),
                                          data_row.Item("hamza13"),
                                          data_row.Item("hamza14"),
                                          data_row.Item("hamza15"),
                                          data_row.Item("hamza16"),
                                          data_row.Item("hamza17"),
                                          data_row.Item("hamza18"),
                                          data_row.Item("hamza19"),
                                          data_row.Item("hamza20"),
                                          data_row.Item("hamza21"),
                                          data_row.Item("hamza22"),
                                          data_row.Item("hamza23"),
                                          data_row.Item("hamza24"),
                                          data_row.Item("hamza25"),
                                          data_row.Item("hamza26"),
                                          data_row.Item("hamza27"),
                                          data_row.Item("hamza28"),
                                          data_row.Item("hamza29"),
                                          data_row.Item("hamza30"),
                                          data_row.Item("hamza31"),
                                          data_row.Item("hamza32"),
                                          data_row.Item("hamza33"),
                                          data_row.Item("hamza34"),
                                          data_row.Item("hamza35"),
                                          data_row.Item("hamza36"),
                                          data_row.Item("hamza37"),
                                          data_row.Item("hamza38"),
                                          data_row.Item("hamza39"),
                                          tarkhname,
                                          data_row.Item("hamza41"),
                                          data_row.Item("hamza42"),
                                          data_row.Item("hamza43"),
                                          data_row.Item("hamza44"),
                                          data_row.Item("hamza45"),
                                          data_row.Item("hamza46"),
                                          data_row.Item("hamza47"),
                                          data_row.Item("hamza48"),
                                          data_row.Item("hamza49"),
                                          data_row.Item("hamza50"),
                                          cop,
                                          ComboBox2.Text,
                                          strtdate,
                                          enddate,
                                          DataGridView1.Rows(ghi10).Cells("Column23").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column24").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column9").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column10").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column1").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column2").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column3").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column4").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column5").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column6").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column7").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column8").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column11").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column12").Value,
                                          ghi20,
                                          DataGridView1.Rows(ghi10).Cells("Column14").Value,
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "",
                                          tarkhname,
                                          "", "", "", "", "", "", "", "", "", "",
                                          cop,
                                          ComboBox2.Text,
                                          strtdate,
                                          enddate,
                                          DataGridView1.Rows(ghi10).Cells("Column23").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column24").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column9").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column10").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column1").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column2").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column3").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column4").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column5").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column6").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column7").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column8").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column11").Value,
                                          DataGridView1.Rows(ghi10).Cells("Column12").Value,
                                          ghi20,
                                          DataGridView1.Rows(ghi10).Cells("Column14").Value,
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "")

                End If
            Next

            ' lode_rep holds the report file name only while Form76 is shown, and is set back to
            ' empty right after Show returns.
            lode_rep = "Report222.rdlc"
            Dim frm As New Form76
            frm.Text = "معاينة سجل تقارير الصيانة"
            frm.Show()
            lode_rep = ""

        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A4666")

        End Try

    End Sub

    Sub lap_datagridveiw1()
        Try
            ' cr11 ends at the index of the last row before the first row whose column 0 is empty.
            ' For example, if rows 0 to 4 are filled and row 5 is empty, cr11 is 4. If every row
            ' is filled, indexing past the end raises an exception that the empty Catch ignores,
            ' and cr11 stays at the last index.
            cr11 = -1
            For ghi = 0 To 1000000000
                If CStr(DataGridView1.Rows.Item(ghi).Cells(0).Value) = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        ' Typing a report number clears the employee, so the search uses the report-number query.
        If TextBox1.Text.Trim <> "" Then
            ComboBox2.Text = ""
        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' Picking an employee clears the report number, so the search uses the employee-and-dates
        ' query.
        If ComboBox2.Text <> "" Then
            TextBox1.Text = ""
        End If

    End Sub

End Class
