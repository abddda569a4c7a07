' Edits two lists kept in the same table, libraa15, where column taa01 holds 1 or 2 to mark which
' list a row belongs to. On load, each list is read into its own grid, with blank rows added for
' new entries, then striped and numbered. Saving empties the table and inserts every non-blank
' grid row again. It then reloads the grids. The read and write paths share the connection string
' CSUD and the command variable oCmd, which is declared elsewhere.
Imports System.Data.SqlClient
Public Class Form214
    Private mnuColoring As MenuColoring = New MenuColoring
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_set5 As DataSet = New DataSet
    Dim data_set4 As DataSet = New DataSet
    Dim data_set3 As DataSet = New DataSet
    Dim data_set2 As DataSet = New DataSet
    Dim data_set1 As DataSet = New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk5, kk4, kk3, kk2, kk1, taab, bba As Integer
    Dim boi As String
    Dim dtt1 As String
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    Private Sub Form214_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ToolStripLabel4.Text = user_name

            lod_dg()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub
    ''' <summary>
    ''' Fills DataGridView2 with list 1 and DataGridView1 with list 2. Each grid is cleared before
    ''' it is filled, so calling this again after a save leaves no duplicate rows.
    ''' </summary>
    Sub lod_dg()
        Try
            DataGridView2.Rows.Clear()
            strSQL2 = "select * from libraa15 where taa01 ='1' "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If (kk2 >= 0) Then

                ' Adds 35 spare rows after the stored ones, so 3 records give kk2 = 2 and 37 rows,
                ' of which rows 0 to 2 are filled. An empty list gets 50 blank rows instead.
                DataGridView2.Rows.Add(kk2 + 35)
                For c = 0 To kk2
                    ' Only the first cell of each row is filled, taken from column taa02.
                    DataGridView2.Rows(c).Cells(0).Value = data_set2.Tables(0).Rows(c).Item("taa02")

                Next
                data_set2.Reset()
            Else
                DataGridView2.Rows.Add(50)
            End If
            coloring_rows_DataGridView(Me.DataGridView2)
            AutoNumberDataGridRows(Me.DataGridView2)
            '--------------------------
            DataGridView1.Rows.Clear()
            strSQL2 = "select * from libraa15 where taa01 ='2' "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If (kk2 >= 0) Then

                DataGridView1.Rows.Add(kk2 + 35)
                For c = 0 To kk2
                    DataGridView1.Rows(c).Cells(0).Value = data_set2.Tables(0).Rows(c).Item("taa02")

                Next
                data_set2.Reset()
            Else
                DataGridView1.Rows.Add(50)
            End If
            coloring_rows_DataGridView(Me.DataGridView1)
            AutoNumberDataGridRows(Me.DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4623")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates the row colours, Lavender for row 0 and then Ivory and Lavender in turn, so even
    ''' rows are Lavender and odd rows Ivory. It must run after rows are added, because only the
    ''' rows present at that point are coloured.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim cr As Integer
        Try
            For i = 0 To dgv.Rows.Count - 1
                If (i = 0) Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    cr = 1
                Else
                    If (cr = 1) Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        cr = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        cr = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers. The grid's new-row placeholder is left
    ''' unnumbered.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Dim i As Integer
        Try
            dgv.RowHeadersWidth = 62
            i = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then

                    row.HeaderCell.Value = i.ToString
                    i = i + 1

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> vbOK Then
                Exit Sub
            End If


            ' Commits any cell still being edited, so that its typed text is in Value before
            ' updatee reads the grids.
            DataGridView1.EndEdit()
            DataGridView2.EndEdit()

            updatee(bba)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub


    ''' <summary>
    ''' Inserts one row by position, so the table must have exactly ten columns in this order. A
    ''' Nothing value is stored as an empty string. Integer arguments such as the list number 1 or 2
    ''' reach here already converted to text.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' Only the table name is joined into the SQL text. All ten values go in as parameters
            ' @t1 to @t10.
            cmd.CommandText = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
            For p = 0 To 9
                cmd.Parameters.AddWithValue("@t" & (p + 1).ToString, If(values(p), ""))
            Next

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
            ' Rethrows after showing the message, so the caller's handler shows a second message
            ' and stops its loop. Rows inserted before the failure stay in the table.
            Throw
        Finally
            ' The Finally block closes the connection whether the insert succeeds or fails.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The first column of each grid is written back under list number 1 or 2. List 1 puts
    ''' user_name in the third column. List 2 puts dtt1 in the third column and user_name in the
    ''' fourth.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            ' This empties the whole table, both lists, before the grids are written back. If the
            ' delete fails, its message is shown and nothing below is inserted.
            delet_record1("libraa15")

            ' Rows are written in grid order. Every row with a non-empty cell is saved and blank
            ' rows are skipped.
            For h = 0 To DataGridView2.Rows.Count - 1
                ' CStr of an empty cell's Nothing gives an empty string, so untouched rows are
                ' skipped as well. A cell holding only spaces is not empty and is saved.
                If (CStr(DataGridView2.Rows(h).Cells("Column54").Value) = "") Then Continue For
                insert_record001("libraa15", 1, DataGridView2.Rows(h).Cells("Column54").Value, user_name, "", "", "", "", "", "", "")
            Next

            For k = 0 To DataGridView1.Rows.Count - 1
                If (CStr(DataGridView1.Rows(k).Cells("Column1").Value) = "") Then Continue For

                insert_record001("libraa15", 2, DataGridView1.Rows(k).Cells("Column1").Value, dtt1, user_name, "", "", "", "", "", "")

            Next

            MsgBox("تم حفظ الاختبارات الافتراضية بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")

            ' Rebuilds both grids from the table as it now stands. A failed save skips this, so
            ' the grids keep what the user typed and can be saved again.
            lod_dg()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table, since the query has no WHERE clause. The error is
    ''' shown and then rethrown, so updatee's handler stops before any insert.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str_query As String = "delete from " & table_name
        Dim cmd As New SqlCommand(str_query, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
