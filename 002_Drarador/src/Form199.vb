' Looks up a customer by typed number or text and lists that customer's bills for a chosen date
' range, with a price total. Typing in TextBox1, or clicking Label7, queries libraa08 into the
' ListView1 popup. Picking an entry by double-click or Enter copies its four columns into labels
' and runs the bill2 query through ToolStripButton1_Click, which fills DataGridView1 and Label11.
' Striping and row numbers are reapplied after every fill and sort. A mouse-up on the grid stores
' the row's Column13 value in mhm, and a double-click passes it to Form103 through the shared
' number variable.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Public Class Form199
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
    ''' Column13 value of the last clicked grid row, set in DataGridView1_MouseUp and read on grid
    ''' double-click; it keeps its old value when reading the cell fails.
    ''' </summary>
    Dim mhm As String
    ''' <summary>
    ''' Sum of the price column over the rows from the last bill query; reset to zero at the start
    ''' of each run.
    ''' </summary>
    Dim price_199 As Decimal
    Dim item As ListViewItem
    Private Sub Form199_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStripLabel1.Text = comp_name
            ' 200 empty rows give a full striped, numbered sheet before any customer is chosen;
            ' the same count is used when a query finds nothing.
            DataGridView1.Rows.Add(200)
            Me.DateTimePicker1.Value = ffdate
            Me.DateTimePicker2.Value = Now
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4477")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3… into the row headers in current display order, skipping the new-row
    ''' placeholder. The header width is set on DataGridView1 itself, not on the dgv argument.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 62
            Dim rowCount As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowCount.ToString
                    rowCount = rowCount + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A2137")
        End Try
    End Sub
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            ' Row 0 gets Lavender, then rows alternate White and Lavender, so even indexes are
            ' Lavender and odd ones White: rows 0 to 3 become Lavender, White, Lavender, White.
            Dim q = 1
            For u = 0 To dgv.Rows.Count - 1
                If u = 0 Then
                    dgv.Rows(u).DefaultCellStyle.BackColor = Color.Lavender
                    q = 1
                ElseIf q = 1 Then
                    dgv.Rows(u).DefaultCellStyle.BackColor = Color.White
                    q = 0
                Else
                    dgv.Rows(u).DefaultCellStyle.BackColor = Color.Lavender
                    q = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ListView1.Items.Clear()
            Dim st1 As String
            Dim st2 As String
            ' Val keeps only the leading number, so text with no leading digits becomes "0". Both
            ' "0" and a single digit fail the length check below, so a search runs only when the
            ' leading number has two or more characters; for example, "12ab" gives st1 "12".
            st1 = Val(TextBox1.Text.Trim)
            st2 = TextBox1.Text.Trim
            If st1 = "" Then
                ListView1.Visible = False
                Exit Sub
            End If
            If st1.Length < 2 Then
                ListView1.Visible = False
                Exit Sub
            End If
            ' Matches the numeric part against taa05 and the whole trimmed text against taa04,
            ' both as substrings: "12ab" searches taa05 LIKE '%12%' or taa04 LIKE '%12ab%'.
            strSQL2 = "select * from libraa08 where taa05 like @st1 or taa04 like @st2 or taa05 like @st1 order by taa05 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@st1", "%" & st1 & "%")
            data_adapter2.SelectCommand.Parameters.AddWithValue("@st2", "%" & st2 & "%")
            ' A fresh DataSet for each search means Tables(0) holds only this search's rows.
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView1.Visible = False
            ElseIf kk2 >= 0 Then
                For K = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(K)
                    ' The column order taa05, taa04, taa06, taa02 is what ListView1_DoubleClick
                    ' reads back as SubItems 0 to 3.
                    item = ListView1.Items.Add(data_row2("taa05"))
                    item.SubItems.Add(data_row2("taa04"))
                    item.SubItems.Add(data_row2("taa06"))
                    item.SubItems.Add(data_row2("taa02"))
                Next
                ListView1.Visible = True
                ListView1.BringToFront()
            End If
            ' Items alternate LemonChiffon and White, starting with LemonChiffon. A failure while
            ' striping is swallowed, so the results still show.
            Dim p As Integer = 1
            Try
                For i = 0 To ListView1.Items.Count - 1
                    If p = 1 Then
                        ListView1.Items(i).BackColor = Color.LemonChiffon
                        p = 2
                    ElseIf p = 2 Then
                        ListView1.Items(i).BackColor = Color.White
                        p = 1
                    End If
                Next i
                p = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4478")
        End Try
    End Sub
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Try
            ListView1.Items.Clear()
            ' Lists every libraa08 row ordered by taa02, but only while TextBox1 has text; an
            ' empty box just hides the popup.
            If TextBox1.Text.Trim = "" Then
                ListView1.Visible = False
                Exit Sub
            End If
            strSQL2 = "select * from libraa08 order by taa02 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ListView1.Visible = False
            ElseIf kk2 >= 0 Then
                For K = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(K)
                    item = ListView1.Items.Add(data_row2("taa05"))
                    item.SubItems.Add(data_row2("taa04"))
                    item.SubItems.Add(data_row2("taa06"))
                    item.SubItems.Add(data_row2("taa02"))
                Next
                ListView1.Visible = True
                ListView1.BringToFront()
            End If
            Dim p As Integer = 1
            Try
                For i = 0 To ListView1.Items.Count - 1
                    If p = 1 Then
                        ListView1.Items(i).BackColor = Color.LemonChiffon
                        p = 2
                    ElseIf p = 2 Then
                        ListView1.Items(i).BackColor = Color.White
                        p = 1
                    End If
                Next i
                p = 1
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4479")
        End Try
    End Sub
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Dim custno As String
        Dim custname As String
        Dim custmobile As String
        Dim custemail As String
        Try
            ' If several items are selected, the last one wins. With none selected, the variables
            ' stay Nothing and the labels end up empty.
            For Each item As ListViewItem In ListView1.SelectedItems
                custno = item.SubItems(0).Text.Trim
                custname = item.SubItems(1).Text.Trim
                custmobile = item.SubItems(2).Text.Trim
                custemail = item.SubItems(3).Text.Trim
            Next
            Me.Label29.Text = custno
            Me.Label2.Text = custname
            Me.Label4.Text = custmobile
            Me.Label6.Text = custemail
            ' The values are read before this line because clearing TextBox1 fires TextChanged,
            ' which empties and hides ListView1. Label29 must already be set because the bill
            ' query filters on it.
            TextBox1.Text = ""
            Call ToolStripButton1_Click(sender, e)
            ListView1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4220")
        End Try
    End Sub
    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter
        ' Selects the first entry when focus enters the list, so Enter works without a click.
        If ListView1.Items.Count >= 1 Then
            ListView1.Items(0).Selected = True
        End If
    End Sub
    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        ' Enter acts like a double-click. Escape returns to the search box with its text selected
        ' for retyping.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ListView1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListView1.Visible = False
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            price_199 = 0
            Me.Cursor = Cursors.WaitCursor
            ' Dates are passed as yyyy/MM/dd strings, and both ends are inclusive. Only rows whose
            ' bill58 equals Label29 and whose bill45 is '1' are returned, ordered by bdate and
            ' then bnumber.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Me.DataGridView1.Rows.Clear()

            strSQL3 = "select * from bill2 where bill58 = @custno and bill45 ='1' and bdate>=@strtdate and bdate<=@enddate order by bdate,bnumber"

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@custno", Label29.Text)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' Adds exactly one grid row per result, so grid row q lines up with result row q.
                DataGridView1.Rows.Add(kk3 + 1)
                For q = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(q)
                    ' Each price is converted with CDbl and added to the Decimal total: prices 10,
                    ' 20.5 and 5 give 35.5 in Label11. A null price makes CDbl throw, which lands
                    ' in the outer Catch.
                    price_199 = price_199 + CDbl(data_row3("price"))
                    With DataGridView1
                        .Rows(q).Cells(0).Value = data_set3.Tables(0).Rows(q).Item("bdate")
                        .Rows(q).Cells(1).Value = data_set3.Tables(0).Rows(q).Item("price")
                        .Rows(q).Cells(2).Value = data_set3.Tables(0).Rows(q).Item("payway")
                        ' Val stores bnumber as a number rather than as text.
                        .Rows(q).Cells(3).Value = Val(data_set3.Tables(0).Rows(q).Item("bnumber"))
                        .Rows(q).Cells(4).Value = data_set3.Tables(0).Rows(q).Item("declaration")
                        .Rows(q).Cells(5).Value = data_set3.Tables(0).Rows(q).Item("bname")
                        .Rows(q).Cells(6).Value = data_set3.Tables(0).Rows(q).Item("bill40")
                        .Rows(q).Cells(7).Value = data_set3.Tables(0).Rows(q).Item("place")
                    End With
                Next
                data_set3.Reset()
            Else
                ' With no bills, the grid shows 200 blank rows as at load, and the total shows 0.
                DataGridView1.Rows.Add(200)
            End If
            Call coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
            Label11.Text = price_199
        Catch ex As Exception
            MsgBox(ex.Message, 0 + 48, "DorroRio - A4480")
        Finally
            ' Restores the cursor whether the query succeeded or failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ' mhm was set by the MouseUp of the first click of the double-click. Each double-click
        ' opens a new Form103.
        number = mhm
        Dim frm As New Form103
        frm.Show()
    End Sub

    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        ' Sorting moves rows together with their own back colours and header numbers, so stripes
        ' and numbering are redone in the new order.
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Dim index As Integer
            Dim index2 As Integer
            Try
                ' With no current cell, the exception ends the handler and mhm keeps its previous
                ' value.
                index = DataGridView1.CurrentCell.ColumnIndex
                index2 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' A missing Column13 or a value that cannot become a String is ignored, leaving
                ' mhm unchanged.
                mhm = DataGridView1.Rows(index2).Cells("Column13").Value
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
