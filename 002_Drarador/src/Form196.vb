' Shows a date-range listing of drarador34 records in DataGridView1, optionally filtered to one
' employee chosen in ComboBox2. On load, the form fills the combo box from the employee table and
' shows 250 blank striped, numbered rows. ToolStripButton1 runs the query, maps the coded columns
' to text and writes time and amount totals into labels. Double-clicking a row puts that row's
' Column1 value in the global ff168_number and opens Form168 for it. The strtdate, enddate and
' data_set3 fields are filled by the search and are not read anywhere else in this form.
Imports System.Data.SqlClient
Public Class Form196
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' Each search and each load assigns a fresh DataSet, so these initial instances are replaced
    ''' before they are read.
    ''' </summary>
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row As DataRow
    Dim data_row7 As DataRow
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL7 As String
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    Dim kk7 As Integer
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    Dim strtdate As String
    Dim enddate As String
    ''' <summary>
    ''' Handed to the ToolStrip renderer on load, so it has to exist before Form196_Load runs.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Private Sub Form196_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo ErrorHandler
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DateTimePicker1.Value = Now
        DateTimePicker1.Value = Now
        Dim aa1, bb1 As String

        ' A fixed block of 250 empty rows shows a striped, numbered grid before any search has
        ' run.
        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(250)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

        ' The query sorts by nan, so equal names sit next to each other, and comparing each name
        ' with the one before (bb1) is enough to drop duplicates. For example, nan values A, A, B
        ' give the items "", A, B.
        ComboBox2.Items.Clear()
        strSQL2 = "select * from employee where agent = '2' order by nan"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        For i = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(i)
            If i = 0 Then
                aa1 = data_row2.Item("nan")
                ' The blank first entry lets the user clear the filter, and a blank ComboBox2.Text
                ' makes the search use the unfiltered query.
                ComboBox2.Items.Add("")
                ComboBox2.Items.Add(aa1)
                bb1 = aa1
            Else
                aa1 = data_row2.Item("nan")
                If aa1 <> bb1 Then
                    ComboBox2.Items.Add(aa1)
                    bb1 = aa1
                End If
            End If
        Next
        ComboBox2.Text = ""

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4425")
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Numbers the row headers 1, 2, 3… in grid order and skips the new-row placeholder. It has to
    ''' run again after every Rows.Clear or Add, because headers are not renumbered on their own.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)

        Try
            dgv.RowHeadersWidth = 62

            Dim index As Integer = 1
            For Each Row As DataGridViewRow In dgv.Rows
                If Not Row.IsNewRow Then
                    Row.HeaderCell.Value = index.ToString()
                    index += 1
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Gives rows alternating colours, starting with Lavender at row 0, so rows 0, 1, 2, 3 become
    ''' Lavender, Ivory, Lavender, Ivory. The local kk2 hides the form field of the same name and
    ''' only tracks which colour comes next.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Try
            Dim kk2 As Integer
            For i = 0 To dgv.Rows.Count - 1

                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    kk2 = 1

                ElseIf kk2 = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    kk2 = 0

                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    kk2 = 1

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Cursor = Cursors.WaitCursor
            DataGridView1.Rows.Clear()
            ' Both pickers are turned into yyyy/MM/dd text, and the range is inclusive at both
            ' ends.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            If ComboBox2.Text = "" Then
                strSQL3 = "select * from drarador34 where taa18 >= @strtdate and taa18 <= @enddate order by taa18,taa37"
            Else
                strSQL3 = "select * from drarador34 where taa32 = @tech and taa18 >= @strtdate and taa18 <= @enddate order by taa18,taa37"
            End If

            ' @tech is always added, even when the unfiltered query does not reference it.
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@tech", ComboBox2.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' An empty result still shows 200 blank rows so the grid keeps its look. Otherwise
            ' exactly one row per record is added, and row i lines up with record i.
            If kk3 < 0 Then
                DataGridView1.Rows.Add(200)
            Else
                DataGridView1.Rows.Add(kk3 + 1)
            End If
            Dim coll1, coll2 As Integer
            Dim coll3 As Decimal
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)

                DataGridView1.Rows(i).Cells("Column23").Value = data_row3.Item("taa36")
                DataGridView1.Rows(i).Cells("Column24").Value = data_row3.Item("taa35")

                DataGridView1.Rows(i).Cells("Column1").Value = data_row3.Item("taa01")
                DataGridView1.Rows(i).Cells("Column2").Value = data_row3.Item("taa18")
                DataGridView1.Rows(i).Cells("Column3").Value = data_row3.Item("taa19")
                DataGridView1.Rows(i).Cells("Column4").Value = data_row3.Item("taa20")
                ' coll1 and coll2 add up taa20 and taa33 as whole numbers through Val, and g_oher
                ' later shows them as HH:MM.
                coll1 = coll1 + Val(data_row3.Item("taa20"))
                DataGridView1.Rows(i).Cells("Column5").Value = data_row3.Item("taa33")
                coll2 = coll2 + Val(data_row3.Item("taa33"))

                DataGridView1.Rows(i).Cells("Column6").Value = data_row3.Item("taa03")
                DataGridView1.Rows(i).Cells("Column7").Value = data_row3.Item("taa04")
                DataGridView1.Rows(i).Cells("Column8").Value = data_row3.Item("taa05")
                DataGridView1.Rows(i).Cells("Column9").Value = data_row3.Item("taa06")
                DataGridView1.Rows(i).Cells("Column10").Value = data_row3.Item("taa09")
                DataGridView1.Rows(i).Cells("Column11").Value = data_row3.Item("taa34")
                ' taa16 codes "1" to "6" are shown as fixed Arabic labels, and any other value is
                ' copied through as it is.
                If data_row3.Item("taa16") = "1" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "ماجور"
                ElseIf data_row3.Item("taa16") = "2" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "ضمن العقد"
                ElseIf data_row3.Item("taa16") = "3" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "عقد صيانة"
                ElseIf data_row3.Item("taa16") = "4" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "تدريب"
                ElseIf data_row3.Item("taa16") = "5" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "تركيب"
                ElseIf data_row3.Item("taa16") = "6" Then
                    DataGridView1.Rows(i).Cells("Column22").Value = "خدمات مجانية"
                Else
                    DataGridView1.Rows(i).Cells("Column22").Value = data_row3.Item("taa16")
                End If

                ' taa17 codes "1" to "4" are mapped the same way, and unknown codes are shown raw.
                If data_row3.Item("taa17") = "1" Then
                    DataGridView1.Rows(i).Cells("Column12").Value = "هاتف"
                ElseIf data_row3.Item("taa17") = "2" Then
                    DataGridView1.Rows(i).Cells("Column12").Value = "انترنيت"
                ElseIf data_row3.Item("taa17") = "3" Then
                    DataGridView1.Rows(i).Cells("Column12").Value = "خارج الشركة"
                ElseIf data_row3.Item("taa17") = "4" Then
                    DataGridView1.Rows(i).Cells("Column12").Value = "داخل الشركة"
                Else
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row3.Item("taa17")
                End If
                DataGridView1.Rows(i).Cells("Column13").Value = data_row3.Item("taa15")
                DataGridView1.Rows(i).Cells("Column14").Value = data_row3.Item("taa21")
                DataGridView1.Rows(i).Cells("Column15").Value = data_row3.Item("taa22")
                DataGridView1.Rows(i).Cells("Column16").Value = data_row3.Item("taa23")
                DataGridView1.Rows(i).Cells("Column17").Value = data_row3.Item("taa27")
                DataGridView1.Rows(i).Cells("Column18").Value = data_row3.Item("taa26")
                ' coll3 is a Decimal, so this total keeps fractions and is shown as a plain
                ' number, not as a time.
                coll3 = coll3 + Val(data_row3.Item("taa26"))
                DataGridView1.Rows(i).Cells("Column19").Value = data_row3.Item("taa32")
                DataGridView1.Rows(i).Cells("Column20").Value = data_row3.Item("taa28")
                DataGridView1.Rows(i).Cells("Column21").Value = data_row3.Item("taa29")
            Next

            ' Colouring and numbering are applied again because Rows.Clear dropped the earlier row
            ' styles and header values.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            Label3.Text = g_oher(coll1)
            Label9.Text = g_oher(coll2)
            Label2.Text = coll3
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4426")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Filler rows have no Column1 value, and VB compares Nothing as equal to "", so
    ''' double-clicking them does nothing.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim rr1 As Integer
        rr1 = DataGridView1.CurrentRow.Index.ToString()
        Dim iu2 As String = DataGridView1.Rows(rr1).Cells("Column1").Value

        If iu2 = "" Or iu2 <= "0" Then Exit Sub

        ' Form168 gets the selected record through the shared ff168_number, which therefore has to
        ' be set before the form is created.
        ff168_number = iu2
        Dim frm1 As Form168 = New Form168()
        frm1.Show()

    End Sub

    Dim ttt3 As String
    ''' <summary>
    ''' Turns a count of minutes into zero-padded HH:MM text. For example, 135 gives 2 hours with 15
    ''' left over, which becomes "02:15".
    ''' </summary>
    Function g_oher(t1 As Integer)
        Try
            Dim t111, t2 As Integer
            t111 = t1
            Dim t3, t4 As String
            t2 = 0

            ' Takes off 60 per pass until less than 60 remains. The loop bound limits it to 50001
            ' passes, so the hours part can reach at most 50001.
            For i = 0 To 50000
                If t111 < 60 Then Exit For
                t111 = t111 - 60
                t2 = t2 + 1
            Next

            ' The integer is compared with "9" as a number, so only values 0 to 9 get a leading
            ' zero.
            If t2 <= "9" Then
                t3 = "0" & t2
            Else
                t3 = t2
            End If

            If t111 <= "9" Then
                t4 = "0" & t111
            Else
                t4 = t111
            End If

            ttt3 = t3 & ":" & t4
            Return ttt3
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Shows or hides Column23 and Column24 (taa36 and taa35) together. Column23's current
    ''' visibility decides which way both go.
    ''' </summary>
    Private Sub Label6_DoubleClick(sender As Object, e As EventArgs) Handles Label6.DoubleClick
        If Column23.Visible = True Then
            Column23.Visible = False
            Column24.Visible = False
            Exit Sub
        Else
            Column23.Visible = True
            Column24.Visible = True
        End If

    End Sub
End Class
