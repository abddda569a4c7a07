' Shows a customer's points statement, after finding the customer by typed text or from a pick
' list. Typing into TextBox1 runs a series of lookups against libraa08; a single hit fills the
' customer labels. Several hits fill ListView1, where Enter or a double-click picks one and builds
' the statement at once. ToolStripButton1 builds the statement from Label29. It merges an opening
' balance, the customer's bills and the point redemptions into DataGridView1, sorts them by date
' and adds a running balance. The form-level adapters, datasets and counters are shared scratch
' state that each handler overwrites, so no handler relies on another's leftovers.
Imports System.ComponentModel
Imports System.Data.SqlClient
Public Class Form201
    ''' <summary>
    ''' Colour table handed to the toolstrip renderer on load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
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
    ''' <summary>
    ''' Each kk field holds the row count minus one, so -1 means no rows, 0 means exactly one and
    ''' above 0 means several.
    ''' </summary>
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    Dim todydate As String
    Dim strtdate, enddate, now_date As String
    ''' <summary>
    ''' Column13 value of the grid row last released with the mouse, handed on when the grid is
    ''' double-clicked.
    ''' </summary>
    Dim mhm As String
    ''' <summary>
    ''' Statement totals; ToolStripButton1_Click resets price_199, point_in and point_out before
    ''' summing, and point_tot is derived from them at the end.
    ''' </summary>
    Dim price_199, point_in, point_out, point_tot As Decimal
    ''' <summary>
    ''' Reused for each ListView row as it is added, so that sub-items can be appended to it.
    ''' </summary>
    Dim item As ListViewItem

    Private Sub Form201_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name
            ' Starts the grid with 200 blank rows so that it shows striped, numbered lines before
            ' any statement is loaded.
            DataGridView1.Rows.Add(200)
            DateTimePicker1.Value = ffdate

            DateTimePicker2.Value = Now
            ' Colouring and numbering run after the rows are added, because both only touch rows
            ' that exist at call time.
            coloring_rows_DataGridView(DataGridView1)


            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4477")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers in current display order, which is why it is
    ''' called again after every sort. The uncommitted new row is skipped, so it gets no number.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)

        Try
            ' Widens the row header column of DataGridView1 so that multi-digit numbers fit.
            DataGridView1.RowHeadersWidth = 62

            Dim counter As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = counter.ToString()
                    counter += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try

    End Sub

    ''' <summary>
    ''' Alternates Lavender and White starting with Lavender at row 0, by toggling cc on each row.
    ''' An empty grid leaves the loop unrun. It is rerun after sorting so that the stripes follow
    ''' the new order.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Dim cc As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    cc = 1
                Else
                    If cc = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                        cc = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        cc = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus to the pick list, whose Enter handler then selects the first item so
        ' that a second Enter can pick it.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ListView1.Select()
            ListView1.Focus()
        End If
        ' Clearing the text fires TextChanged with an empty value, which hides the list.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            TextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Tries four lookups in turn: a code prefix match, then an exact taa04 match, then an exact
    ''' taa06 match, then a contains-search across all three columns. The first three stop as soon
    ''' as a single row is found. Clearing TextBox1 on a hit fires this handler again, and because
    ''' the text is now empty that second run just hides the list and exits.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        Try
            ListView1.Items.Clear()
            Dim name1 As String = TextBox1.Text.Trim()

            If name1 = "" Then
                ListView1.Visible = False
                Exit Sub
            End If

            ' The card stores the mobile as Val() gives it (no leading 0), so it is matched the same way.
            strSQL2 = "select * from libraa08 where taa05 like @name1 + '%' "
            data_adapter2 = New SqlDataAdapter(strSQL2, csUD)
            ' Val keeps only a leading number, so typing "0512" searches codes starting "512", and
            ' non-numeric text such as "abc" becomes "0".
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", Val(name1) & "")
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 = 0 means exactly one code starts with the text, and it is picked only when it
            ' equals the text. Otherwise the search goes on to the next lookup; when several codes
            ' start with it, the list below is searched with the code as stored, so it offers them.
            Dim several_codes As Boolean = kk2 > 0
            If kk2 = 0 AndAlso data_set2.Tables(0).Rows(0)("taa05").ToString().Trim() = Val(name1) & "" Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Label29 holds the code that ToolStripButton1_Click later queries; Label2, Label6
                ' and Label4 show taa04, taa02 and taa06.
                Label29.Text = data_row2("taa05")
                Label2.Text = data_row2("taa04")
                Label6.Text = data_row2("taa02")
                Label4.Text = data_row2("taa06")
                TextBox1.Text = ""
                ListView1.Visible = False
                Exit Sub
            End If


            strSQL2 = "select * from libraa08 where taa04 = @name1 "
            data_adapter2 = New SqlDataAdapter(strSQL2, csUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label29.Text = data_row2("taa05")
                Label2.Text = data_row2("taa04")
                Label6.Text = data_row2("taa02")
                Label4.Text = data_row2("taa06")
                TextBox1.Text = ""
                ListView1.Visible = False
                Exit Sub
            End If

            strSQL2 = "select * from libraa08 where taa06 = @name1 "
            data_adapter2 = New SqlDataAdapter(strSQL2, csUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", name1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label29.Text = data_row2("taa05")
                Label2.Text = data_row2("taa04")
                Label6.Text = data_row2("taa02")
                Label4.Text = data_row2("taa06")
                TextBox1.Text = ""
                ListView1.Visible = False
                Exit Sub
            End If


            ' Fallback search whose matches are listed in code order for the user to pick from.
            strSQL2 = "select * from libraa08 where taa05 like '%' + @name1 + '%' or taa04 like '%' + @name1 + '%' or taa06 like '%' + @name1 + '%' order by taa05 asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, csUD)
            ' Only when several codes shared the typed prefix is the Val form used. For example,
            ' "0512" with two codes starting "512" searches '%512%', while otherwise the raw text
            ' is used so names and other text still match.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@name1", If(several_codes, Val(name1) & "", name1))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView1.Visible = False
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ' Sub-item order is code, taa04, taa06, taa02, which ListView1_DoubleClick
                    ' reads back by position.
                    item = ListView1.Items.Add(data_row2("taa05"))
                    item.SubItems.Add(data_row2("taa04"))
                    item.SubItems.Add(data_row2("taa06"))
                    item.SubItems.Add(data_row2("taa02"))

                Next
                ListView1.Visible = True
                ListView1.BringToFront()

            End If
            Dim cc As Integer
            cc = 1
            Try
                ' Stripes the list LemonChiffon and White by toggling cc between 1 and 2; any
                ' error here is swallowed so the list still shows.
                For i As Integer = 0 To ListView1.Items.Count - 1 Step 1
                    If cc = 1 Then
                        ListView1.Items(i).BackColor = Color.LemonChiffon
                        cc = 2
                    Else
                        If cc = 2 Then
                            ListView1.Items(i).BackColor = Color.White
                            cc = 1
                        End If
                    End If
                Next
                cc = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4478")
        End Try

    End Sub

    ''' <summary>
    ''' Lists every libraa08 row ordered by taa02, whatever the text is, but only when TextBox1 is
    ''' not empty. It uses the same column layout and striping as the search list.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

        Try
            ListView1.Items.Clear()
            Dim name1 As String = TextBox1.Text.Trim()

            If name1 = "" Then
                ListView1.Visible = False
                Exit Sub
            End If


            strSQL2 = "select * from libraa08 order by taa02 asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, csUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView1.Visible = False
            ElseIf kk2 >= 0 Then
                For i As Integer = 0 To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(i)
                    item = ListView1.Items.Add(data_row2("taa05"))
                    item.SubItems.Add(data_row2("taa04"))
                    item.SubItems.Add(data_row2("taa06"))
                    item.SubItems.Add(data_row2("taa02"))

                Next
                ListView1.Visible = True
                ListView1.BringToFront()

            End If
            Dim cc As Integer
            cc = 1
            Try
                For i As Integer = 0 To ListView1.Items.Count - 1 Step 1
                    If cc = 1 Then
                        ListView1.Items(i).BackColor = Color.LemonChiffon
                        cc = 2
                    Else
                        If cc = 2 Then
                            ListView1.Items(i).BackColor = Color.White
                            cc = 1
                        End If
                    End If
                Next
                cc = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4479")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected item back by sub-item position, so it depends on the column order set
    ''' when the list is filled. With several items selected, the last one wins because each pass
    ''' overwrites the variables.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            Dim code, name, phone, put As String

            For Each lvItem As ListViewItem In ListView1.SelectedItems

                code = lvItem.SubItems(0).Text.Trim()
                name = lvItem.SubItems(1).Text.Trim()
                put = lvItem.SubItems(2).Text.Trim()
                phone = lvItem.SubItems(3).Text.Trim()

            Next
            Label29.Text = code
            Label2.Text = name
            Label4.Text = put
            Label6.Text = phone
            TextBox1.Text = ""
            ' Loads the statement right away from the code just placed in Label29.
            ToolStripButton1_Click(sender, e)
            ListView1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4220")
        End Try
    End Sub

    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter
        If ListView1.Items.Count >= 1 Then
            ' Preselects the first item so that pressing Enter immediately after entering the list
            ' picks it.
            ListView1.Items(0).Selected = True
        End If
    End Sub

    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ListView1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            ' Escape returns to the text box with its text selected, so the next keystroke
            ' replaces the search.
            ListView1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Builds the statement for the code in Label29 over the picked date range, then sorts the
    ''' rows, recolours and renumbers them, and finally computes the running balance. The balance
    ''' must come after the sort so that it accumulates in date order. Any failure shows the A4480
    ''' message and can leave the grid partly filled. A null price, bill63 or taa07 throws in the
    ''' sums and ends up there too.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim y As Integer

        Dim b, c, d, e3, f100 As Decimal
        Try
            ' y tracks the index of the row last written; it starts at -1 so the first Rows.Add
            ' after the Clear gives index 0.
            y = -1
            price_199 = 0.0
            point_in = 0.0
            point_out = 0.0
            Cursor = Cursors.WaitCursor

            ' Dates are passed to the queries as yyyy/MM/dd text for the range filters.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            DataGridView1.Rows.Clear()

            strSQL1 = "select * from libraa08 where taa05 = @code "
            data_adapter1 = New SqlDataAdapter(strSQL1, csUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", Label29.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The opening balance taa13 is read only when exactly one card has this code;
            ' otherwise c stays 0.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                c = Val(data_row1("taa13"))
                ' A row is shown only for a positive opening balance, yet c enters point_tot
                ' whatever its sign.
                If c > 0 Then
                    DataGridView1.Rows.Add()
                    y = y + 1
                    DataGridView1.Rows(y).Cells("Column1").Value = ffdate
                    DataGridView1.Rows(y).Cells("Column2").Value = ""
                    DataGridView1.Rows(y).Cells("Column12").Value = "رصيد افتتاحي"
                    DataGridView1.Rows(y).Cells("Column13").Value = ""
                    DataGridView1.Rows(y).Cells("Column4").Value = c
                    DataGridView1.Rows(y).Cells("Column7").Value = ""
                    DataGridView1.Rows(y).Cells("Column8").Value = c
                    DataGridView1.Rows(y).Cells("Column5").Value = ""
                    DataGridView1.Rows(y).Cells("Column3").Value = ""
                    DataGridView1.Rows(y).Cells("Column6").Value = ""
                End If
            End If

            ' Only bills with bill45 = '1' for this code within the range are included; price is
            ' summed into price_199 and bill63 into point_in.
            strSQL3 = "select * from bill2 where bill58 = @code and bill45 ='1' and bdate>=@strtdate and bdate<=@enddate order by bdate,bnumber"
            data_adapter3 = New SqlDataAdapter(strSQL3, csUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", Label29.Text)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                For i As Integer = 0 To kk3 Step 1
                    data_row3 = data_set3.Tables(0).Rows(i)
                    price_199 = price_199 + data_row3("price")
                    point_in = point_in + data_row3("bill63")

                    With DataGridView1
                        DataGridView1.Rows.Add()
                        y = y + 1
                        .Rows(y).Cells(0).Value = data_set3.Tables(0).Rows(i)("bdate")
                        .Rows(y).Cells(1).Value = data_set3.Tables(0).Rows(i)("price")
                        .Rows(y).Cells(2).Value = data_set3.Tables(0).Rows(i)("payway")
                        ' Val turns the bill number into a number, so the column holds numbers
                        ' rather than text.
                        .Rows(y).Cells(3).Value = Val(data_set3.Tables(0).Rows(i)("bnumber"))
                        .Rows(y).Cells(4).Value = data_set3.Tables(0).Rows(i)("bill63")
                        .Rows(y).Cells(5).Value = ""
                        .Rows(y).Cells(6).Value = ""
                        .Rows(y).Cells(7).Value = data_set3.Tables(0).Rows(i)("bname")
                        .Rows(y).Cells(8).Value = data_set3.Tables(0).Rows(i)("bill40")
                        .Rows(y).Cells(9).Value = data_set3.Tables(0).Rows(i)("place")

                    End With
                Next
                data_set2.Reset()
            End If

            ' Point redemptions for this code in the range; taa07 is summed into point_out and
            ' each row is painted red.
            strSQL3 = "select * from libraa20 where taa03 = @code and taa08 >=@strtdate and taa08 <=@enddate order by taa08,taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, csUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", Label29.Text)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For i As Integer = 0 To kk3 Step 1
                    data_row3 = data_set3.Tables(0).Rows(i)
                    point_out = point_out + data_row3("taa07")
                    With DataGridView1
                        DataGridView1.Rows.Add()
                        y = y + 1
                        .Rows(y).Cells(0).Value = data_set3.Tables(0).Rows(i)("taa08")
                        .Rows(y).Cells(1).Value = ""
                        .Rows(y).Cells(2).Value = "صرف نقاط"
                        .Rows(y).Cells(3).Value = Val(data_set3.Tables(0).Rows(i)("taa01"))
                        .Rows(y).Cells(4).Value = ""
                        .Rows(y).Cells(5).Value = data_set3.Tables(0).Rows(i)("taa07")
                        .Rows(y).Cells(6).Value = ""
                        .Rows(y).Cells(7).Value = data_set3.Tables(0).Rows(i)("taa02")
                        .Rows(y).Cells(8).Value = data_set3.Tables(0).Rows(i)("taa11")
                        .Rows(y).Cells(9).Value = ""
                        DataGridView1.Rows(y).DefaultCellStyle.ForeColor = Color.Red
                    End With
                Next
                data_set2.Reset()
            End If

            ' Worked example: opening 100, bills earning 20 and redemptions of 30 give 100 + 20 -
            ' 30 = 90.
            point_tot = ((c + point_in) - point_out)

            ' Sorting raises DataGridView1_Sorted, which already recolours and renumbers, so the
            ' two calls below repeat that work.
            DataGridView1.Sort(DataGridView1.Columns("Column1"), System.ComponentModel.ListSortDirection.Ascending)
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            Dim d2 As Decimal
            ' The running balance adds Column4 and subtracts Column7 row by row in sorted order.
            ' The loop stops one short of Rows.Count, so the final row gets no balance.
            For i As Integer = 0 To DataGridView1.Rows.Count - 2 Step 1
                e3 = Val(DataGridView1.Rows(i).Cells("Column4").Value)
                f100 = Val(DataGridView1.Rows(i).Cells("Column7").Value)
                d2 = d2 + e3 - f100
                DataGridView1.Rows(i).Cells("Column8").Value = d2

            Next

            Label11.Text = price_199
            Label13.Text = point_tot

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4480")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick

        ' Passes the Column13 value captured on the preceding MouseUp to number before opening
        ' Form103.
        number = mhm
        Dim c As New Form103
        c.Show()
    End Sub

    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    ''' <summary>
    ''' Remembers the clicked row's Column13 value in mhm. When there is no current cell, the
    ''' handler exits and mhm keeps its previous value.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Dim column As Integer
            Dim rwindex As Integer
            Try
                column = DataGridView1.CurrentCell.ColumnIndex
                rwindex = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm = DataGridView1.Rows(rwindex).Cells("Column13").Value
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
End Class
