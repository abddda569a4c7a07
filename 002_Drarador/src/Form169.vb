' Implements a payroll-sheet form that lists monthly-paid employees in DataGridView2 and opens a
' salary-register preview. On load it fills ComboBox2 with a show-all entry and the distinct ecom
' values, then pads the grid with blank striped, numbered rows. ToolStripButton1 first applies the
' column visibility from chekk, then reloads the grid from the employee table, optionally filtered
' by ComboBox2, and restyles it. ToolStripButton4 relies on that visibility: it counts the filled
' rows, picks one of four report files from Column7 and Column8, and opens Form76. The radio
' buttons, CheckBox2 and ComboBox2 all feed chekk.
Imports System.Data.SqlClient
Public Class Form169

    ' Declare the data adapter as SqlDataAdapter
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    ' Declare the data set as DataSet
    Dim data_set5, data_set4, data_set3, data_set2, data_set1 As New DataSet
    ' Declare the data row as DataRow
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    ''' <summary>
    ''' strtdate and enddate receive the two pickers' dates, formatted as year/month/day, each time
    ''' ToolStripButton1 loads the grid.
    ''' </summary>
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1, strtdate, enddate As String
    ''' <summary>
    ''' Each kk holds the last row index of its query result (row count minus one), so it is -1 when
    ''' the query returns nothing.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    Private mnuColoring As New MenuColoring()
    ''' <summary>
    ''' cr11 is written by lap_datagridveiw1 with the index of the last filled row before the first
    ''' empty one.
    ''' </summary>
    Dim cr12, cr11 As Integer

    ''' <summary>
    ''' Counts filled rows from the top, stopping at the first row whose first cell converts to an
    ''' empty string; CStr of a Nothing value gives "", so unset cells also stop it.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try

            ' Starting at -1 means an empty first row leaves cr11 at -1. With rows 0 to 2 filled
            ' and row 3 empty, the loop adds three times and cr11 ends at 2.
            cr11 = -1
            Dim cr11c As Integer = 0
            Do

                ' If every row is filled, reading past the last row throws; the empty Catch
                ' swallows it and cr11 keeps the count reached so far.
                If (CStr(DataGridView2.Rows(cr11c).Cells(0).Value) = "") Then
                    Exit Do
                End If

                cr11 = cr11 + 1
                cr11c = cr11c + 1

            Loop Until cr11c > 1000000000

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Try

            ' Must run before the report is opened so cr11 reflects the rows currently in the
            ' grid.
            lap_datagridveiw1()

            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim bas63_value As Double

            If (bas63 <> "") Then

                bas63_value = CDbl(bas63)

            End If

            Dim hamza1_1 As String
            hamza1_1 = "معاينة مسير رواتب"

            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", hamza1_1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index of the hamzatt rows matching this title and the current
            ' user, or -1 if none.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' The four visibility combinations of Column7 and Column8 each map to their own report
            ' file. Column7 is set by the radio presets in chekk; Column8 is visible only in the
            ' unfiltered view.
            If Column7.Visible = False And Column8.Visible = False Then
                lode_rep = "Report1.rdlc"
            ElseIf Column7.Visible = True And Column8.Visible = False Then
                lode_rep = "Report216.rdlc"
            ElseIf Column7.Visible = False And Column8.Visible = True Then
                lode_rep = "Report217.rdlc"
            ElseIf Column7.Visible = True And Column8.Visible = True Then
                lode_rep = "Report218.rdlc"
            End If

            ' lode_rep is assigned before Form76 is created and shown.
            Dim j As New Form76
            j.Text = "معاينة مسير رواتب"
            j.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5224")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same Column22/Column23 toggle as the end of chekk, so the checkbox takes effect
    ''' without reloading.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = True Then
            Column22.Visible = True
            Column23.Visible = True

        Else
            Column22.Visible = False
            Column23.Visible = False

        End If

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub Form169_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim p, p2 As String

        Try

            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)

            ComboBox2.Items.Clear()

            ' Ordering by ecom puts equal values next to each other, which lets the loop below
            ' drop duplicates by comparing each value only with the previous one.
            strSQL2 = "select * from employee where chek =3 order by ecom"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                ' The first row also adds the show-all entry, so that entry appears only when the
                ' query returns at least one row.
                If i = 0 Then
                    p = data_row2.Item("ecom")
                    ComboBox2.Items.Add("عرض الكل")
                    ComboBox2.Items.Add(p)
                    p2 = p

                Else
                    p = data_row2.Item("ecom")

                    ' Only a change from the previous value is added. For example, the ordered
                    ' values A, A, B give the items A and B.
                    If p <> p2 Then
                        ComboBox2.Items.Add(p)
                        p2 = p

                    End If

                End If

            Next

            ' Selecting the show-all entry leaves the first grid load unfiltered and keeps Column8
            ' visible in chekk.
            ComboBox2.Text = "عرض الكل"

            ' Three hundred empty rows give the grid a sheet-like look before any data is loaded.
            DataGridView2.Rows.Add(300)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5161")
        End Try

    End Sub


    ''' <summary>
    ''' Stripes rows in alternation starting with Lavender: row 0 Lavender, row 1 Ivory, row 2
    ''' Lavender, and so on.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)

        Dim colors As Integer

        Try

            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colors = 1
                Else

                    If colors = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        colors = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        colors = 1
                    End If
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers the row headers from 1 and skips the new-row placeholder. The header width of 80
    ''' leaves room for the numbers.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try

            dgv.RowHeadersWidth = 80
            Dim jjj As Integer = 1

            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = jjj.ToString
                    jjj = jjj + 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button that loses the check as well as the one that gains it.
    ''' Running chekk twice per switch gives the same result each time.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        chekk()


    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        chekk()

    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        chekk()

    End Sub

    ''' <summary>
    ''' Applies one of three column presets. RadioButton1 shows all sixteen listed columns,
    ''' RadioButton2 keeps only Column6, Column12 and Column19, and RadioButton3 hides all sixteen.
    ''' It then applies the CheckBox2 and ComboBox2 rules.
    ''' </summary>
    Sub chekk()

        If RadioButton1.Checked = True Then

            Column1.Visible = True
            Column13.Visible = True
            Column6.Visible = True
            Column10.Visible = True
            Column4.Visible = True
            Column3.Visible = True
            Column7.Visible = True
            Column9.Visible = True
            Column2.Visible = True
            Column12.Visible = True
            Column14.Visible = True
            Column15.Visible = True
            Column16.Visible = True
            Column17.Visible = True
            Column18.Visible = True
            Column19.Visible = True

        ElseIf RadioButton2.Checked = True Then

            Column1.Visible = False
            Column13.Visible = False
            Column6.Visible = True
            Column10.Visible = False
            Column4.Visible = False
            Column3.Visible = False
            Column7.Visible = False
            Column9.Visible = False
            Column2.Visible = False
            Column12.Visible = True
            Column14.Visible = False
            Column15.Visible = False
            Column16.Visible = False
            Column17.Visible = False
            Column18.Visible = False
            Column19.Visible = True

        ElseIf RadioButton3.Checked = True Then

            Column1.Visible = False
            Column13.Visible = False
            Column6.Visible = False
            Column10.Visible = False
            Column4.Visible = False
            Column3.Visible = False
            Column7.Visible = False
            Column9.Visible = False
            Column2.Visible = False
            Column12.Visible = False
            Column14.Visible = False
            Column15.Visible = False
            Column16.Visible = False
            Column17.Visible = False
            Column18.Visible = False
            Column19.Visible = False

        End If

        If CheckBox2.Checked = True Then

            Column22.Visible = True
            Column23.Visible = True

        Else

            Column22.Visible = False
            Column23.Visible = False

        End If

        ' When one eprime value is selected, every loaded row shares that value, so Column8 is
        ' hidden. Hiding it also changes the report chosen by ToolStripButton4.
        If ComboBox2.Text = "" Or ComboBox2.Text = "عرض الكل" Then

            Column8.Visible = True

        Else
            Column8.Visible = False

        End If

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Try

            ' Column visibility is refreshed before loading, so the grid and the later report
            ' choice match the current radio, checkbox and combo state.
            chekk()

            Dim ssud As Integer
            Dim dt As New DateTimePicker

            Cursor = Cursors.WaitCursor

            ' ssud tracks the index of the last added row. The grid is cleared first, so each Add
            ' followed by the increment points at the new row.
            ssud = -1


            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            DataGridView2.Rows.Clear()

            If ComboBox2.Text = "" Or ComboBox2.Text = "عرض الكل" Then
                strSQL5 = "select * from employee where chek ='0' and taa60 ='0' order by ename,enumber"

            Else

                strSQL5 = "select * from employee where chek ='0' and eprime = @eprime and taa60 ='0' order by ename,enumber"

            End If

            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' The parameter is added in both branches; the unfiltered query does not reference
            ' @eprime.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@eprime", ComboBox2.Text)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If (kk5 >= 0) Then

                For i = 0 To kk5

                    data_row5 = data_set5.Tables(0).Rows(i)

                    ' DateTimePicker.Value throws for dates outside its MinDate..MaxDate range. An
                    ' empty hdate starts from today instead.
                    If IsDBNull(data_row5.Item("hdate")) OrElse CStr(data_row5.Item("hdate")) = "" Then
                        dt.Value = Date.Today
                    Else
                        dt.Value = data_row5.Item("hdate")
                    End If

                    ' Only a taa40 value equal to the monthly text reaches the Else branch; the
                    ' daily, weekly and any other values match the first condition and add no row.
                    If data_row5.Item("taa40") = "يومي" OrElse data_row5.Item("taa40") = "اسبوعي" OrElse data_row5.Item("taa40") <> "شهري" Then

                    Else

                        ' Only the j = 0 pass adds a grid row, so each qualifying employee gives
                        ' exactly one row. The remaining passes only advance dt by one month each.
                        For j = 0 To 1000

                            If j = 0 Then

                                DataGridView2.Rows.Add()
                                ssud = ssud + 1
                                DataGridView2.Rows(ssud).Cells("Column21").Value = ""
                                DataGridView2.Rows(ssud).Cells("Column8").Value = data_row5.Item("eprime")
                                DataGridView2.Rows(ssud).Cells("Column5").Value = data_row5.Item("enumber")
                                DataGridView2.Rows(ssud).Cells("Column11").Value = data_row5.Item("ename")
                                DataGridView2.Rows(ssud).Cells("Column1").Value = data_row5.Item("taa05")
                                DataGridView2.Rows(ssud).Cells("Column13").Value = ""
                                ' Column13 was just set to "", and Val of that is 0, so Column6
                                ' equals the numeric value of taa05. For example, "4500" plus 0
                                ' gives 4500.
                                DataGridView2.Rows(ssud).Cells("Column6").Value = Val(DataGridView2.Rows(ssud).Cells("Column1").Value) + Val(DataGridView2.Rows(ssud).Cells("Column13").Value)
                                DataGridView2.Rows(ssud).Cells("Column10").Value = data_row5.Item("taa43")
                                DataGridView2.Rows(ssud).Cells("Column4").Value = data_row5.Item("taa44")
                                DataGridView2.Rows(ssud).Cells("Column3").Value = data_row5.Item("taa45")
                                DataGridView2.Rows(ssud).Cells("Column7").Value = data_row5.Item("taa46")
                                DataGridView2.Rows(ssud).Cells("Column9").Value = data_row5.Item("taa47")
                                DataGridView2.Rows(ssud).Cells("Column2").Value = data_row5.Item("taa48")
                                DataGridView2.Rows(ssud).Cells("Column12").Value = data_row5.Item("taa49")
                                DataGridView2.Rows(ssud).Cells("Column14").Value = data_row5.Item("taa50")
                                DataGridView2.Rows(ssud).Cells("Column15").Value = data_row5.Item("taa51")
                                DataGridView2.Rows(ssud).Cells("Column16").Value = data_row5.Item("taa52")
                                DataGridView2.Rows(ssud).Cells("Column17").Value = data_row5.Item("taa53")
                                DataGridView2.Rows(ssud).Cells("Column18").Value = data_row5.Item("taa54")
                                DataGridView2.Rows(ssud).Cells("Column19").Value = data_row5.Item("taa55")
                                DataGridView2.Rows(ssud).Cells("Column20").Value = data_row5.Item("taa56")
                                DataGridView2.Rows(ssud).Cells("Column21").Value = ""
                                DataGridView2.Rows(ssud).Cells("Column22").Value = data_row5.Item("taa58")
                                DataGridView2.Rows(ssud).Cells("Column23").Value = data_row5.Item("taa59")

                            Else

                                dt.Value = dt.Value.AddMonths(1)

                            End If

                        Next

                    End If

                Next

            Else

                ' An empty result still gets fifty blank rows, so the sheet keeps its look. If
                ' rows are returned but none are monthly, the grid stays without added rows.
                DataGridView2.Rows.Add(50)

            End If

            ' Striping and numbering are reapplied because Rows.Clear dropped the earlier row
            ' styles and header numbers.
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4200")
        Finally

            ' The cursor set to wait before loading is restored here whether the load succeeds or
            ' fails.
            Cursor = Cursors.Default

        End Try

    End Sub


End Class
