' Builds a date-range report of libraa25 rows in DataGridView2, narrowed by at most one extra
' filter: a customer code in TextBox1, a country prefix, a taa16 value or a taa14 value. Typing in
' TextBox21 runs a contains-search on libraa31 and shows the matches in ListView2. Picking a match
' with a double-click or Enter copies its taa02 code into TextBox1, which the next report run uses
' as its filter. The report runs on load, on the toolbar button and when the country changes. The
' search and the report share data_adapter2, data_set2, strSQL2 and kk2, so each run replaces the
' other's results.
Imports System.Data.SqlClient
Public Class Form225
    Private mnuColoring As New MenuColoring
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
    Dim item As ListViewItem
    Dim kk5, kk4, kk3, kk2, kk1 As Integer

    Dim strtdate As String
    Dim enddate As String

    Private Sub TextBox21_TextChanged(sender As Object, e As EventArgs) Handles TextBox21.TextChanged
        Try
            ListView2.Items.Clear()
            Dim SearchStr1 As String = TextBox21.Text.Trim
            ' One character or none hides the list without querying, so "a" shows nothing and "ab"
            ' runs the search.
            If SearchStr1.Length <= 1 Then
                ListView2.Visible = False
                Exit Sub
            End If
            '**********************
            strSQL2 = "select * from libraa31 where taa09 like '%' + @search + '%' "
            ' The wildcards are joined inside the SQL and the text goes in as a parameter, so any
            ' taa09 containing the trimmed input matches.
            data_adapter2 = New SqlDataAdapter(strSQL2, CSLSD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@search", SearchStr1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 holds the last row index, so an empty result gives -1.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView2.Visible = False
                Exit Sub
            End If
            If kk2 >= 0 Then
                For ig = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ig)
                    ' The first column shows taa09 and SubItems(1) holds taa02, which the
                    ' double-click handler reads as the code.
                    item = ListView2.Items.Add(data_row2("taa09"))
                    item.SubItems.Add(data_row2("taa02"))
                Next
                ListView2.Visible = True
                ListView2.BringToFront()
            End If
            ' Ig7 flips between 1 and 2 to stripe the list, so three items come out LemonChiffon,
            ' White, LemonChiffon; an error while striping is ignored and the list stays shown.
            Dim Ig7 As Integer = 1
            Try
                For Ig = 0 To ListView2.Items.Count - 1
                    If Ig7 = 1 Then
                        ListView2.Items(Ig).BackColor = Color.LemonChiffon
                        Ig7 = 2
                    Else
                        If Ig7 = 2 Then
                            ListView2.Items(Ig).BackColor = Color.White
                            Ig7 = 1
                        End If
                    End If
                Next
                Ig7 = 1
            Catch ex As Exception
            End Try
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4770")
        End Try
    End Sub

    Private Sub ListView2_DoubleClick(sender As Object, e As EventArgs) Handles ListView2.DoubleClick
        Try
            Dim txt01NameAkar As String
            Dim txt02NumAkar As String
            Dim item As ListViewItem
            ' If several items are selected, the values of the last one are used.
            For Each item In ListView2.SelectedItems
                txt01NameAkar = item.SubItems(0).Text.Trim
                txt02NumAkar = item.SubItems(1).Text.Trim
            Next
            TextBox1.Text = txt02NumAkar
            ListView2.Visible = False
            ' Clearing the search box fires TextBox21_TextChanged, which empties ListView2 and
            ' hides it again.
            TextBox21.Text = ""
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4771")
        End Try
    End Sub

    Private Sub ListView2_Enter(sender As Object, e As EventArgs) Handles ListView2.Enter
        ' Selecting the first item on entry lets Enter pick it at once through the KeyPress
        ' handler.
        If ListView2.Items.Count >= 1 Then ListView2.Items(0).Selected = True
    End Sub

    Private Sub ListView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter acts like a double-click, and Escape hides the list and returns to the search box
        ' with its text selected.
        If e.KeyChar = Chr(13) Then
            ListView2_DoubleClick(sender, e)
        End If
        If e.KeyChar = Chr(27) Then
            ListView2.Visible = False
            TextBox21.Focus()
            TextBox21.SelectAll()
        End If
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        Try
            ' Escape clears the search text, and that change also hides the list through
            ' TextChanged.
            If e.KeyChar = Chr(27) Then
                ListView2.Visible = False
                TextBox21.Text = ""
                TextBox21.Focus()
            End If
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4772")
        End Try
    End Sub

    Private Sub Form225_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripLabel1.Text = comp_name
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now

        ComboBoxEx1.Items.Clear()
        ' The first entry is the show-all sentinel that ToolStripButton1_Click compares against;
        ' the five countries map to prefixes A to E there.
        ComboBoxEx1.Items.Add("عرض الكل")
        ComboBoxEx1.Items.Add("السعودية")
        ComboBoxEx1.Items.Add("سورية")
        ComboBoxEx1.Items.Add("مصر")
        ComboBoxEx1.Items.Add("الامارات")
        ComboBoxEx1.Items.Add("الأردن")
        ComboBoxEx1.Text = "عرض الكل"
        ' Setting both boxes to show-all means the first report has no taa16 or taa14 filter.
        ComboBoxEx2.Text = "عرض الكل"
        ComboBoxEx3.Text = "عرض الكل"
        ' Both pickers were just set to Now, so the first report covers today only.
        ToolStripButton1_Click(sender, e)  ' طلب التقرير
    End Sub

    ''' <summary>
    ''' A user sort reorders the rows, so the stripes and the header numbers are recomputed to
    ''' follow the new order.
    ''' </summary>
    Private Sub DataGridView2_Sorted(sender As Object, e As EventArgs) Handles DataGridView2.Sorted
        coloring_rows_DataGridView(DataGridView2)
        AutoNumberDataGridRows(DataGridView2)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click   'طلب التقرير

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Formatting as yyyy/MM/dd drops the time of day, so start and end on the same day
            ' give a one-day range.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            Dim kk As Integer = -1
            DataGridView2.Rows.Clear()
            Dim GG As String
            ' A customer code overrides every combo. A combo filter applies only when exactly one
            ' combo is off show-all; with two or more set, the Else branch uses dates alone.
            If TextBox1.Text <> "" Then
                strSQL2 = "Select * from libraa25 where taa02 = @customerCode and " &
                    "taa06 >= @startDate and taa06 <= @endDate order by taa06 DESC,taa15 DESC"

            ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then
                strSQL2 = "select * from libraa25 where taa06 >= @startDate and taa06 <= @endDate order by taa06 DESC,taa15 DESC"
            ElseIf TextBox1.Text = "" And ComboBoxEx1.Text <> "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then
                ' Text outside the five names stays as typed and becomes the prefix itself. Egypt
                ' gives "C", so @countryPrefix is "C%" and only taa02 values starting with C
                ' match.
                GG = ComboBoxEx1.Text.Trim
                If ComboBoxEx1.Text.Trim = "السعودية" Then
                    GG = "A"
                ElseIf ComboBoxEx1.Text.Trim = "سورية" Then
                    GG = "B"
                ElseIf ComboBoxEx1.Text.Trim = "مصر" Then
                    GG = "C"
                ElseIf ComboBoxEx1.Text.Trim = "الامارات" Then
                    GG = "D"
                ElseIf ComboBoxEx1.Text.Trim = "الأردن" Then
                    GG = "E"
                End If
                strSQL2 = "select * from libraa25 where taa02 like @countryPrefix and " &
                    "taa06 >= @startDate and taa06 <= @endDate order by taa06 DESC,taa15 DESC"

            ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text <> "عرض الكل" And ComboBoxEx3.Text = "عرض الكل" Then
                strSQL2 = "select * from libraa25 where taa16 = @edition and " &
                    "taa06 >= @startDate and taa06 <= @endDate order by taa06 DESC,taa15 DESC"

            ElseIf TextBox1.Text = "" And ComboBoxEx1.Text = "عرض الكل" And ComboBoxEx2.Text = "عرض الكل" And ComboBoxEx3.Text <> "عرض الكل" Then
                strSQL2 = "select * from libraa25 where taa14 = @connection and " &
                    "taa06 >= @startDate and taa06 <= @endDate order by taa06 DESC,taa15 DESC"
            Else
                strSQL2 = "select * from libraa25 where taa06 >= @startDate and " &
                "taa06 <= @endDate order by taa06 DESC,taa15 DESC"
            End If
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' All six parameters are added on every run and each SQL text uses only some of them.
            ' Outside the country branch GG is Nothing, and Nothing & "%" yields "%".
            data_adapter2.SelectCommand.Parameters.AddWithValue("@customerCode", TextBox1.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@countryPrefix", GG & "%")
            data_adapter2.SelectCommand.Parameters.AddWithValue("@edition", ComboBoxEx2.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@connection", ComboBoxEx3.Text.Trim)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@startDate", strtdate)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@endDate", enddate)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ' All rows are added at once, then filled by index; kk starts at -1 and so follows
                ' ig.
                DataGridView2.Rows.Add(kk2 + 1)
                For ig = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(ig)
                    kk = kk + 1
                    DataGridView2.Rows(kk).Cells("Column20").Value = ""
                    DataGridView2.Rows(kk).Cells("Column5").Value = data_row2("taa06")
                    DataGridView2.Rows(kk).Cells("Column18").Value = data_row2("taa15")
                    DataGridView2.Rows(kk).Cells("Column6").Value = data_row2("taa07")
                    DataGridView2.Rows(kk).Cells("Column1").Value = data_row2("taa02")
                    DataGridView2.Rows(kk).Cells("Column13").Value = data_row2("taa16")
                    DataGridView2.Rows(kk).Cells("Column8").Value = data_row2("taa09")
                    DataGridView2.Rows(kk).Cells("Column2").Value = data_row2("taa03")
                    DataGridView2.Rows(kk).Cells("Column3").Value = data_row2("taa04")
                    DataGridView2.Rows(kk).Cells("Column4").Value = data_row2("taa05")
                    DataGridView2.Rows(kk).Cells("Column7").Value = data_row2("taa08")
                    DataGridView2.Rows(kk).Cells("Column10").Value = data_row2("taa11")
                    DataGridView2.Rows(kk).Cells("Column12").Value = data_row2("taa14")
                    DataGridView2.Rows(kk).Cells("Column9").Value = data_row2("taa10")
                    DataGridView2.Rows(kk).Cells("Column11").Value = data_row2("taa13")
                    DataGridView2.Rows(kk).Cells("Column14").Value = data_row2("taa17")
                    DataGridView2.Rows(kk).Cells("Column15").Value = data_row2("taa18")
                    DataGridView2.Rows(kk).Cells("Column16").Value = data_row2("taa19")
                    DataGridView2.Rows(kk).Cells("Column17").Value = data_row2("taa20")
                Next

            End If
            ' This grid sort on Column18 (taa15) alone replaces the taa06-first order from the
            ' SQL. Striping and numbering come after it because they depend on the final row
            ' order.
            DataGridView2.Sort(DataGridView2.Columns("Column18"), System.ComponentModel.ListSortDirection.Descending)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4134")
        Finally
            ' The cursor is restored even when the query or the fill fails.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Row 0 is always Lavender, and bibo then alternates the rest, so four rows come out Lavender,
    ''' Ivory, Lavender, Ivory.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim bibo As Integer
            For I = 0 To dgv.Rows.Count - 1 Step 1
                If I = 0 Then
                    dgv.Rows(I).DefaultCellStyle.BackColor = Color.Lavender
                    bibo = 1
                Else
                    If bibo = 1 Then
                        dgv.Rows(I).DefaultCellStyle.BackColor = Color.Ivory
                        bibo = 0
                    Else
                        dgv.Rows(I).DefaultCellStyle.BackColor = Color.Lavender
                        bibo = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' The 75-pixel header width leaves room for the numbers. The new-row placeholder is skipped,
    ''' so three data rows are numbered 1 to 3.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 75
            Dim index As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = index.ToString()
                    index = index + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click  ' close
        Me.Close()
    End Sub

    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        ' Changing the country reruns the report at once with the new filter.
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker1.Value = ffdate
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim dt4 As DateTime = DateTimePicker1.Value
        ' The start moves forward one day and the end is set to match, so a start of the 10th
        ' gives a one-day range on the 11th.
        DateTimePicker1.Value = dt4.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim dt4 As DateTime = DateTimePicker1.Value
        ' Same as Button3 but one day back, again leaving a single-day range.
        DateTimePicker1.Value = dt4.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Only the end date is reset to the current moment; the start date is left as it is.
        DateTimePicker2.Value = Now
    End Sub
End Class
