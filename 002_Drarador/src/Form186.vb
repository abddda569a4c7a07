' Lists purchase-request rows from table libraa07 by date range, optionally narrowed to one
' branch, store or user, and lets the user mark checked rows as deleted by setting taa17 to 2
' along with the user and the date. Load fills the three filter combo boxes and pads the grid with
' 200 blank rows. ToolStripButton1 runs the search and records viwk1, strtdate and enddate, which
' the delete and print buttons then rely on. Deleting runs Button1_Click, which calls
' lap_datagridveiw1 to count the leading rows that hold data, issues one update_record33 per
' checked row, and then the search runs again. Printing writes one caltevik row per grid row,
' stores a header image in hamzaphp through r_print_photo and opens a preview form; after every
' grid fill or sort, the rows are restriped and renumbered.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class Form186
    ''' <summary>
    ''' Each adapter, dataset, row and count group is shared across methods and overwritten by every
    ''' new query. Group 7 serves the combo loads, 6 the search, 3 the report header lookup and 4
    ''' the image lookup.
    ''' </summary>
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    ''' <summary>
    ''' data_row holds the single hamzatt row whose fields are copied into every report line.
    ''' </summary>
    Dim data_row, data_row7, data_row6, data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL7, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Each kk holds a result's last row index (Count - 1), so it is -1 for an empty result, and
    ''' loops written "0 To kk" then run zero times.
    ''' </summary>
    Dim kk7, kk6, kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' Set only by a search, as yyyy/MM/dd text. The report reuses them, so it shows the range of
    ''' the last search even if the pickers have changed since.
    ''' </summary>
    Dim strtdate, enddate As String
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' 1 after a search of active rows, 2 after a search of deleted rows (CheckBox1 ticked), and 0
    ''' before any search. The delete button tests it, so it reflects the last search, not the
    ''' checkbox's current state.
    ''' </summary>
    Dim viwk1 As Integer

    Public dr12 As Integer
    ''' <summary>
    ''' Index of the last grid row found holding data by lap_datagridveiw1; Button1_Click loops from
    ''' 0 to this value.
    ''' </summary>
    Dim dr121 As Integer
    Private Sub Form186_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The toolbar is drawn with the colors supplied by mnuColoring.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' Pads the empty grid with 200 blank rows so the striping and numbering below have
            ' rows to work on before any search.
            DataGridView1.Rows.Add(200)
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ComboBox3.Items.Clear()
            ' Branch list built from taa01; the branch filter later compares the chosen text
            ' against taa06.
            strSQL7 = "select * from drarador026 "
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            kk7 = data_set7.Tables(0).Rows.Count - 1
            For k1 As Integer = 0 To kk7
                data_row7 = data_set7.Tables(0).Rows(k1)
                ' The blank entry goes first, and only when the table has at least one row; with
                ' no rows the combo stays empty. Choosing the blank entry sends an empty filter,
                ' which matches only rows whose column equals ''.
                If k1 = 0 Then
                    ComboBox3.Items.Add("")
                End If
                ComboBox3.Items.Add(data_row7.Item("taa01"))
            Next
            ComboBox1.Items.Clear()
            ' Store names sorted by sdef; the store filter compares the chosen text against taa07.
            strSQL7 = "select * from stores1 order by sdef asc"
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            kk7 = data_set7.Tables(0).Rows.Count - 1
            For k1 As Integer = 0 To kk7
                data_row7 = data_set7.Tables(0).Rows(k1)
                If k1 = 0 Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row7.Item("sname"))
            Next

            ComboBox2.Items.Clear()
            ' User names sorted by name; the user filter compares the chosen text against taa08.
            strSQL7 = "select * from user_gaid order by uname"
            data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
            data_set7 = New DataSet
            data_adapter7.Fill(data_set7)
            kk7 = data_set7.Tables(0).Rows.Count - 1
            For k2 As Integer = 0 To kk7
                data_row7 = data_set7.Tables(0).Rows(k2)
                If k2 = 0 Then
                    ComboBox2.Items.Add("")
                End If
                ComboBox2.Items.Add(data_row7.Item("uname"))
            Next
        Catch ex As Exception
            ' A failure in any of the three loads skips the loads after it, while combos filled
            ' before the failure keep their items.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4337")
        End Try
    End Sub

    ''' <summary>
    ''' Numbers row headers 1, 2, 3 and so on in the current display order, skipping the new-row
    ''' placeholder, so after a sort the numbers still run in sequence from top to bottom.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The width is applied to DataGridView1 itself, not to dgv.
            DataGridView1.RowHeadersWidth = 68

            Dim ID As Integer = 1 ' Start numbering from 1

            For Each Row As DataGridViewRow In dgv.Rows
                If Not Row.IsNewRow Then
                    Row.HeaderCell.Value = ID.ToString()
                    ID += 1 ' Add 1 to ID to next number in sequence
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row backgrounds starting with Lavender: index 0 is Lavender, 1 is White, 2 is
    ''' Lavender, so even indexes are Lavender and odd ones White.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        ' This local dr12 hides the public field of the same name, so the field is not changed
        ' here.
        Dim dr12 As Integer
        Try
            Dim n = dgv.Rows.Count - 1
            For k As Integer = 0 To n
                If k = 0 Then
                    dgv.Rows.Item(k).DefaultCellStyle.BackColor = Color.Lavender
                    dr12 = 1
                Else
                    If dr12 = 1 Then
                        dgv.Rows.Item(k).DefaultCellStyle.BackColor = Color.White
                        dr12 = 0
                    Else
                        dgv.Rows.Item(k).DefaultCellStyle.BackColor = Color.Lavender
                        dr12 = 1
                    End If
                End If
            Next k
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Sorting moves rows together with their old colors and header numbers, so both are reapplied
    ''' by position.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            DataGridView1.Rows.Clear()
            ' Dates become yyyy/MM/dd text. Because year, month and day are zero-padded, text
            ' order equals date order; month 01 sorts before month 12, for example.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' Unticked shows active rows (taa17 = 1) with the tick column visible so rows can be
            ' chosen for deletion. Ticked shows deleted rows (taa17 = 2) and hides that column.
            If CheckBox1.Checked = False Then
                viwk1 = 1
                Column11.Visible = True
            ElseIf CheckBox1.Checked = True Then
                viwk1 = 2
                Column11.Visible = False
            End If

            ' Stays empty for the all-rows option. @filter is still added below, but that query
            ' does not reference it.
            Dim filterValue As String = ""
            If RadioButton2.Checked = True Then

                ' The four options differ only in which column must equal the chosen combo text:
                ' branch uses taa06, store taa07 and user taa08.
                strSQL6 = "select * from libraa07 where taa17=@viwk1 and taa02 >= @strtdate and taa02 <= @enddate order by taa02 DESC"

            ElseIf RadioButton4.Checked = True Then

                filterValue = ComboBox3.Text
                strSQL6 = "select * from libraa07 where taa17=@viwk1 and taa06=@filter and taa02 >= @strtdate and taa02 <= @enddate order by taa02 DESC"

            ElseIf RadioButton1.Checked = True Then

                filterValue = ComboBox1.Text
                strSQL6 = "select * from libraa07 where taa17=@viwk1 and taa07=@filter and taa02 >= @strtdate and taa02 <= @enddate order by taa02 DESC"

            ElseIf RadioButton3.Checked = True Then

                filterValue = ComboBox2.Text
                strSQL6 = "select * from libraa07 where taa17=@viwk1 and taa08=@filter and taa02 >= @strtdate and taa02 <= @enddate order by taa02 DESC"

            End If
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            ' viwk1 is sent as the text "1" or "2".
            data_adapter6.SelectCommand.Parameters.AddWithValue("@viwk1", CStr(viwk1))
            data_adapter6.SelectCommand.Parameters.AddWithValue("@filter", If(filterValue, ""))
            data_adapter6.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                ' The rows were cleared above, so the grid gets exactly one row per result, and k1
                ' lines up with the result index.
                DataGridView1.Rows.Add(kk6 + 1)
                For k1 As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(k1)

                    DataGridView1.Rows(k1).Cells("Column1").Value = data_row6.Item("taa02")
                    DataGridView1.Rows(k1).Cells("Column20").Value = data_row6.Item("taa03")
                    DataGridView1.Rows(k1).Cells("Column2").Value = data_row6.Item("taa04")
                    DataGridView1.Rows(k1).Cells("Column3").Value = data_row6.Item("taa05")
                    DataGridView1.Rows(k1).Cells("Column4").Value = data_row6.Item("taa06")
                    DataGridView1.Rows(k1).Cells("Column5").Value = data_row6.Item("taa07")
                    DataGridView1.Rows(k1).Cells("Column6").Value = data_row6.Item("taa08")
                    DataGridView1.Rows(k1).Cells("Column14").Value = data_row6.Item("taa09")
                    DataGridView1.Rows(k1).Cells("Column7").Value = data_row6.Item("taa10")
                    DataGridView1.Rows(k1).Cells("Column8").Value = data_row6.Item("taa11")
                    DataGridView1.Rows(k1).Cells("Column19").Value = data_row6.Item("taa12")
                    DataGridView1.Rows(k1).Cells("Column9").Value = data_row6.Item("taa13")
                    DataGridView1.Rows(k1).Cells("Column10").Value = data_row6.Item("taa14")
                    DataGridView1.Rows(k1).Cells("Column12").Value = data_row6.Item("taa15")
                    DataGridView1.Rows(k1).Cells("Column13").Value = data_row6.Item("taa18")
                    DataGridView1.Rows(k1).Cells("Column17").Value = data_row6.Item("taa16")
                    DataGridView1.Rows(k1).Cells("Column16").Value = data_row6.Item("taa19")
                    DataGridView1.Rows(k1).Cells("Column18").Value = data_row6.Item("taa20")
                    ' Column15 holds the row's serial, the key that Button1_Click uses to update
                    ' this record.
                    DataGridView1.Rows(k1).Cells("Column15").Value = data_row6.Item("serial")

                    ' Active rows are drawn in black and deleted rows in dark red.
                    If viwk1 = 1 Then
                        DataGridView1.Rows(k1).DefaultCellStyle.ForeColor = Color.Black
                    ElseIf viwk1 = 2 Then
                        DataGridView1.Rows(k1).DefaultCellStyle.ForeColor = Color.DarkRed
                    End If
                Next
            Else
                ' An empty result refills the 200 blank rows, matching the state after loading.
                DataGridView1.Rows.Add(200)
            End If
            ' The rows were recreated, so they are restriped and renumbered after every refill.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4141")
        Finally
            ' The cursor is reset even when the query fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' Refuses when the last search listed deleted rows (viwk1 = 2); the message says that
            ' deleted stock-control purchase requests cannot be deleted.
            If viwk1 = 2 Then
                MsgBox("عذراً لا يمكن حذف طلبات شراء مراقبة المخزون المحذوفة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' On Yes, Button1_Click marks the checked rows, then the search runs again with the
            ' current options so the list reflects the change.
            If MessageBox.Show("هل أنت متاكد من حذف طلبات الشراء الخاصة بمراقبة المخزون؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Button1_Click(sender, e)
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4142")
        End Try
    End Sub
    Public Sub update_record33(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2," & t3 & " = @t4," & t5 & " = @t6 where " & t7 & " = @t8"
            Dim Command As New SqlCommand(strSQL, oCmd.Connection)
            Command.Parameters.AddWithValue("@t2", If(t2, ""))
            Command.Parameters.AddWithValue("@t4", If(t4, ""))
            Command.Parameters.AddWithValue("@t6", If(t6, ""))
            Command.Parameters.AddWithValue("@t8", If(t8, ""))

            ' Errors, including a failed open, are shown and swallowed, so a caller looping over
            ' rows goes on to the next row.
            oCmd.Connection.Open()

            Command.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4143")
        Finally
            ' Closing in Finally releases the connection even when the update fails.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ticks or clears Column11 in rows 0 to Count - 2 and leaves the last row untouched. With the
    ''' 200 padding rows that means rows 0 to 198.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Try
            Dim n = DataGridView1.Rows.Count - 2

            If CheckBox2.Checked = True Then
                For k As Integer = 0 To n
                    DataGridView1.Rows(k).Cells("Column11").Value = True
                Next
            ElseIf CheckBox2.Checked = False Then
                For k As Integer = 0 To n
                    DataGridView1.Rows(k).Cells("Column11").Value = False
                Next
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4144")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Same Count - 2 bound: every row but the last is written, blank padding rows
            ' included, so an empty 200-row grid gives 199 report lines.
            Dim n = DataGridView1.Rows.Count - 2

            ' tarkhname is passed here with column hamza40, and it is also placed in the hamza40
            ' position of every row inserted below.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim znn1 As String
            ' znn1 gets a fixed caption when bas63 is empty or equals 0; any other value leaves it
            ' empty.
            If bas63 = "" Then
                znn1 = "برنامج نجمة للمحاسبة"
            ElseIf bas63 = 0 Then
                znn1 = "برنامج نجمة للمحاسبة"
            Else
                znn1 = ""
            End If

            Dim naml As String = "تقرير مراقبة طلبات المستودع والمخزون"
            ' Looks up the report's stored header fields by report name and current user.
            query3 = "select * from hamzatt where hamza1 = @naml and hamza15 = @user_name"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@naml", naml)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@user_name", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            Dim qesm4 As String
            Dim qesm1 As String
            Dim qesm2, qes3 As String

            ' qesm1 names the filter mode and qesm2 holds its chosen value (empty for all rows).
            ' qes3 says deleted or new from CheckBox1's current state, while the rows themselves
            ' come from the last search.
            If RadioButton2.Checked = True Then
                qesm1 = "عرض كل طلبات الشراء"
                qesm2 = ""
            ElseIf RadioButton4.Checked = True Then
                qesm1 = "عرض طلبات الشراء للفرع"
                qesm2 = ComboBox3.Text
            ElseIf RadioButton1.Checked = True Then
                qesm1 = "عرض طلبات الشراء للمستودع"
                qesm2 = ComboBox1.Text
            ElseIf RadioButton3.Checked = True Then
                qesm1 = "عرض طلبات الشراء للمستخدم"
                qesm2 = ComboBox2.Text
            End If

            If CheckBox1.Checked = True Then
                qes3 = "المحذوفة"
            ElseIf CheckBox1.Checked = False Then
                qes3 = "الجديدة"
            End If

            For k As Integer = 0 To n
                ' qesm4 is the 1-based line number as text.
                qesm4 = k + 1
                ' Header fields are copied only when exactly one hamzatt row matched (kk3 = 0). No
                ' match or several matches leave them blank; two matches, for example, give kk3 =
                ' 1.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"), data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"), data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"), znn1, qesm4, qesm1, qesm2, qes3, strtdate, enddate, DataGridView1.Rows(k).Cells("Column1").Value, DataGridView1.Rows(k).Cells("Column20").Value, DataGridView1.Rows(k).Cells("Column2").Value, DataGridView1.Rows(k).Cells("Column3").Value, DataGridView1.Rows(k).Cells("Column4").Value, DataGridView1.Rows(k).Cells("Column5").Value, DataGridView1.Rows(k).Cells("Column6").Value, DataGridView1.Rows(k).Cells("Column14").Value, DataGridView1.Rows(k).Cells("Column7").Value, DataGridView1.Rows(k).Cells("Column8").Value, DataGridView1.Rows(k).Cells("Column19").Value, DataGridView1.Rows(k).Cells("Column9").Value, DataGridView1.Rows(k).Cells("Column10").Value, DataGridView1.Rows(k).Cells("Column12").Value, DataGridView1.Rows(k).Cells("Column13").Value, DataGridView1.Rows(k).Cells("Column17").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", znn1, qesm4, qesm1, qesm2, qes3, strtdate, enddate, DataGridView1.Rows(k).Cells("Column1").Value, DataGridView1.Rows(k).Cells("Column20").Value, DataGridView1.Rows(k).Cells("Column2").Value, DataGridView1.Rows(k).Cells("Column3").Value, DataGridView1.Rows(k).Cells("Column4").Value, DataGridView1.Rows(k).Cells("Column5").Value, DataGridView1.Rows(k).Cells("Column6").Value, DataGridView1.Rows(k).Cells("Column14").Value, DataGridView1.Rows(k).Cells("Column7").Value, DataGridView1.Rows(k).Cells("Column8").Value, DataGridView1.Rows(k).Cells("Column19").Value, DataGridView1.Rows(k).Cells("Column9").Value, DataGridView1.Rows(k).Cells("Column10").Value, DataGridView1.Rows(k).Cells("Column12").Value, DataGridView1.Rows(k).Cells("Column13").Value, DataGridView1.Rows(k).Cells("Column17").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If

            Next k

            ' The header image for this report name is stored before the preview opens.
            r_print_photo(naml)

            ' lode_rep is set before the preview form is created and shown.
            lode_rep = "Report210.rdlc"
            Dim pspm As New Form76
            pspm.Text = "معاينة تقرير مراقبة طلبات المستودعات والمخزون"
            pspm.Show()


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4145")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of hamzaphp with a single image: the one stored for r_photo in
    ''' hamzaph, or wph.jpg from folder pp1 when there is not exactly one match.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kkch As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The previous picture is detached and disposed before the next one is loaded, so its
            ' resources are freed rather than left with the control.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            If oldImage IsNot Nothing Then oldImage.Dispose()
            If kkch = 0 Then
                Dim zx_data1() As Byte = data_set4.Tables(0).Rows(kkch)("photo")
                ' The stream stays open because an Image created by Image.FromStream needs its
                ' stream for the image's lifetime.
                Dim cx1 As New System.IO.MemoryStream(zx_data1)
                PictureBox1.Image = Image.FromStream(cx1)
            Else
                ' Used when zero or several rows match, since kkch is 0 only when exactly one row
                ' matches.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If

            Dim mstream As New System.IO.MemoryStream()
            Dim arrImage() As Byte

            ' The image is saved in its own format to produce the bytes that are inserted.
            PictureBox1.Image.Save(mstream, PictureBox1.Image.RawFormat)
            arrImage = mstream.ToArray()

            mstream.Close()

            Dim oconn As New SqlConnection(CSUD)
            Dim photoCmd As New SqlCommand()
            Dim strSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"

            photoCmd = New SqlCommand(strSQL, oconn)
            photoCmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage

            ' A failed open here is caught by the outer Catch; the inner Finally only runs once
            ' the connection is open.
            oconn.Open()

            Try
                photoCmd.ExecuteNonQuery()
            Finally
                oconn.Close()
            End Try
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4148")
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2. The names are pasted into the SQL
    ''' and the value is sent as a parameter.
    ''' </summary>
    Public Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' The open happens before the Try, so a connection failure reaches the caller instead of
        ' the message box.
        oCmd.Connection.Open()
        Dim mySQL As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim mySqlcmd As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)
        mySqlcmd.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            ' Execute the command 
            mySqlcmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4147")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of the table, with no condition; as in delet_caltevik, a failed open
    ''' reaches the caller.
    ''' </summary>
    Public Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        oCmd.Connection.Open()
        Dim mySQL As String = "delete from " & table_name
        Dim mySqlcmd As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)

        Try
            ' Execute the command 
            mySqlcmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Choosing all rows clears all three combo texts; each other option clears the two combos it
    ''' does not use and keeps its own.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            ComboBox3.Text = ""
            ComboBox1.Text = ""
            ComboBox2.Text = ""
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            ComboBox1.Text = ""
            ComboBox2.Text = ""
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            ComboBox3.Text = ""
            ComboBox2.Text = ""
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            ComboBox3.Text = ""
            ComboBox1.Text = ""
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Today's date as yyyy/MM/dd text goes into taa20 of each marked row.
            Dim kx1 As String = Format(Now(), "yyyy/MM/dd")
            ' Sets dr121 so the loop below covers only the leading rows that hold data.
            lap_datagridveiw1()
            ' Commits a pending checkbox edit so the tick in the current cell is read below, and
            ' focus moves out of the grid.
            Me.DataGridView1.EndEdit()

            Button1.Select()
            Button1.Focus()
            ' Rows holding data are taken to sit at the top: dr121 + 1 rows are counted wherever
            ' they are, but examined from row 0. Results in 5 rows, for example, give 0 To 4.
            For k As Integer = 0 To dr121

                ' Column index 0 holds the tick; unticked or empty cells are skipped.
                If (DataGridView1.Item(0, k).Value = True) Then
                    ' Val gives 0 for an empty or non-numeric serial, so those rows are skipped.
                    If Val(DataGridView1.Rows(k).Cells("Column15").Value) <> "0" Then

                        ' Sets taa17 to 2, taa19 to the current user and taa20 to today's date for
                        ' the row with this serial.
                        update_record33("libraa07", "taa17", "2", "taa19", user_name, "taa20", kx1, "serial", DataGridView1.Rows(k).Cells("Column15").Value)

                    End If
                End If
            Next

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4149")
        End Try

    End Sub
    ''' <summary>
    ''' Counts rows whose third cell (Column20) is not empty or holds a database null, leaving dr121 at that count minus one,
    ''' or -1 when none. The loop has no end test that can fail in practice. It stops when Rows(k12)
    ''' runs past the last row and throws, and the empty Catch swallows that.
    ''' </summary>
    Public Sub lap_datagridveiw1()

        Try
            dr121 = -1
            Dim k12 As Integer = 0
            Do
                ' A cell filled from a database null counts as used. An untouched padding cell
                ' holds Nothing, which CStr turns into "", so it does not count.
                If TypeOf DataGridView1.Rows(k12).Cells(2).Value Is DBNull OrElse CStr(DataGridView1.Rows(k12).Cells(2).Value) <> "" Then
                    dr121 += 1

                End If

                k12 = k12 + 1

            Loop While (k12 <= 1000000000)
        Catch ex As Exception
        End Try
    End Sub
End Class
