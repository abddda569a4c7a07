''' <summary>
''' Searches table billt1 as the user types and lists the matching rows in DataGridView1, so that a
''' double-click can pass the chosen row's bnumber on before Form167 opens. Each text change clears
''' the grid and runs one parameterised LIKE query through data_adapter1 into data_set1. It then
''' copies chosen fields into the grid cell by cell and reapplies the alternating row colours and
''' header numbers. Sorting repeats the colouring and numbering, because both depend on row
''' position. MouseUp has to succeed before MouseDoubleClick can act: it stores the clicked row's
''' Column7 value in mhm and sets mhm_ok, which the double-click checks.
''' </summary>
Public Class Form191
    Dim data_adapter7 As SqlClient.SqlDataAdapter
    Dim data_adapter6 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_set7 As New DataSet()
    Dim data_set6 As New DataSet()
    Dim data_set5 As New DataSet()
    Dim data_set4 As New DataSet()
    Dim data_set3 As New DataSet()
    Dim data_set2 As New DataSet()
    Dim data_set1 As New DataSet()
    Dim data_row, data_row7, data_row6, data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL7, strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk7, kk6, kk5, kk4, kk3, kk2, kk1 As Integer
    Dim mnuColoring As New MenuColoring
    Dim rer As Integer
    Private Sub Form191_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        Me.ToolStripLabel1.Text = comp_name
        ' Starts with 200 blank rows, so the grid appears striped and numbered before any search
        ' runs.
        DataGridView1.Rows.Add(200)
        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        ToolStripTextBox1.Select()
        ToolStripTextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into each row header in display order and skips the placeholder new
    ''' row, so after a sort the numbers follow the new order.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 68
            Dim RowPosition As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = RowPosition.ToString
                    RowPosition += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2137")
        End Try
    End Sub
    Sub coloring_rows_DataGridView(ByVal dgv As System.Windows.Forms.DataGridView)
        Dim x As Integer
        Dim k As Integer
        Try
            ' x records the colour the previous row received. Rows at even indices become Lavender
            ' and rows at odd indices become White, so rows 0, 1, 2 and 3 are Lavender, White,
            ' Lavender, White.
            For k = 0 To dgv.Rows.Count - 1
                If k = 0 Then
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                    x = 1
                Else

                    If x = 1 Then
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.White
                        x = 0
                    Else
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.Lavender
                        x = 1
                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2135")
        End Try
    End Sub
    Private Sub ToolStripTextBox1_TextChanged(sender As Object, e As EventArgs) Handles ToolStripTextBox1.TextChanged
        Try
            Cursor = Cursors.WaitCursor
            ' The grid is cleared before the length check, so text shorter than three characters
            ' after trimming leaves it empty instead of showing old results. The Finally block
            ' still restores the cursor on that early exit.
            Me.DataGridView1.Rows.Clear()
            Dim ss As String = Me.ToolStripTextBox1.Text.Trim
            If ss.Length < 3 Then
                Exit Sub
            End If

            ' AND binds tighter than OR, so each clause reads as (column LIKE %ss% AND bill45 =
            ' '1'). A row matches when bill45 is '1' and any listed column contains the text. The
            ' text is sent as parameter @ss, but a % or _ typed by the user still acts as a LIKE
            ' wildcard.
            strSQL1 = "select * from billt1 where acount like'%' + @ss + '%' and bill45='1' or scubnum like'%' + @ss + '%' and bill45='1' or declaration like'%' + @ss + '%' and bill45='1' or bill7 like'%' + @ss + '%' and bill45='1' or bill46 like'%' + @ss + '%' and bill45='1' or sum1 like'%' + @ss + '%' and bill45='1' or place like'%' + @ss + '%' and bill45='1' or payway like'%' + @ss + '%' and bill45='1' or bill40 like'%' + @ss + '%' and bill45='1' or agent like'%' + @ss + '%' and bill45='1' or ppu2 like'%' + @ss + '%' and bill45='1' or bdate like'%' + @ss + '%' and bill45='1' or price like'%' + @ss + '%' and bill45='1' or fdiscount like'%' + @ss + '%' and bill45='1' or amo1 like'%' + @ss + '%' and bill45='1' or ppu1 like'%' + @ss + '%' and bill45='1' or bill12 like'%' + @ss + '%' and bill45='1' or bill44 like'%' + @ss + '%' and bill45='1' or sum2 like'%' + @ss + '%' and bill45='1' or amo3 like'%' + @ss + '%' and bill45='1' or bill2 like'%' + @ss + '%' and bill45='1' or bill46 like'%' + @ss + '%' and bill45='1' or bill64 like'%' + @ss + '%' and bill45='1' or bill65 like'%' + @ss + '%' and bill45='1' or bill66 like'%' + @ss + '%' and bill45='1' "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@ss", ss)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the index of the last result row, so an empty result gives -1 and the grid is
            ' not filled.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                ' The grid was just cleared, so adding kk1 + 1 rows makes grid indices 0 to kk1
                ' match the result rows.
                DataGridView1.Rows.Add(kk1 + 1)
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    DataGridView1.Rows(i).Cells("Column4").Value = i + 1
                    DataGridView1.Rows(i).Cells("Column1").Value = data_row1.Item("bdate")
                    DataGridView1.Rows(i).Cells("Column7").Value = data_row1.Item("bnumber")
                    DataGridView1.Rows(i).Cells("Column2").Value = data_row1.Item("acount")
                    DataGridView1.Rows(i).Cells("Column5").Value = data_row1.Item("bill64")
                    DataGridView1.Rows(i).Cells("Column8").Value = data_row1.Item("bill65")
                    DataGridView1.Rows(i).Cells("Column11").Value = data_row1.Item("bill66")
                    DataGridView1.Rows(i).Cells("Column6").Value = data_row1.Item("bill46")
                    DataGridView1.Rows(i).Cells("Column3").Value = data_row1.Item("declaration")
                    ' Both values pass through Val, which reads the leading number in the text and
                    ' gives 0 when there is none. A price of "150" with amo5 "30" shows 120, and a
                    ' null amo5 counts as 0.
                    DataGridView1.Rows(i).Cells("Column9").Value = Val(data_row1.Item("price").ToString) - Val(data_row1.Item("amo5").ToString)
                    DataGridView1.Rows(i).Cells("Column17").Value = data_row1.Item("amo5")
                    DataGridView1.Rows(i).Cells("Column10").Value = data_row1.Item("price")
                    DataGridView1.Rows(i).Cells("Column16").Value = data_row1.Item("bill40")
                    DataGridView1.Rows(i).Cells("Column12").Value = data_row1.Item("place")
                    DataGridView1.Rows(i).Cells("Column13").Value = data_row1.Item("bname")
                Next
                ' The rows were rebuilt, so their colours and header numbers are applied again.
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4400")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sorting moves each row together with its style and header value, so the stripes and numbers
    ''' are recomputed for the new order.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Runs the search again with the current text.
        ToolStripTextBox1_TextChanged(sender, e)
    End Sub
    Dim mhm As Integer
    Dim mhm_ok As Boolean
    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        ' Only MouseUp sets mhm_ok, and it starts as False, so double-clicks do nothing until a
        ' MouseUp has succeeded.
        If Not mhm_ok Then Exit Sub
        ' The stored bnumber value goes into number before Form167 is shown. Show is modeless, so
        ' each double-click opens another instance.
        number = mhm
        Dim f = New Form167
        f.Show()
    End Sub
    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        If DataGridView1.Rows.Count >= -1 Then
            Try
                ' When there is no current cell, reading CurrentCell or CurrentRow throws. The
                ' Catch then also clears mhm_ok.
                Dim a = DataGridView1.CurrentCell.ColumnIndex
                Dim b As Integer = DataGridView1.CurrentRow.Index.ToString
                ' If the conversion fails, the exception is swallowed and the clicked row is
                ' marked as having no usable number.
                mhm = DataGridView1.Rows(b).Cells("Column7").Value
                mhm_ok = True
            Catch ex As Exception
                mhm_ok = False
            End Try
        End If
    End Sub
End Class
