' Maintains the rows of table libraa16 through a grid and a few editors, using CSUD as the
' connection string for every query. On load, lod_view fills DataGridView1, then
' ToolStripButton1_Click resets the editors and sets boi to "n". Clicking a grid row copies that
' row into the editors and sets boi to "o". The save button then inserts when boi is "n" and
' updates the row whose serial is in Label4 when boi is "o". Each write helper opens its own
' SqlConnection and closes it in Finally, and every change is followed by lod_view so the grid
' shows the table again.
Imports System.Data.SqlClient
Public Class Form28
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
    Dim Item As New ListViewItem
    ''' <summary>
    ''' Next taa01 value, computed by ToolStripButton1_Click; saave declares its own local taab, so
    ''' saves never change this field.
    ''' </summary>
    Dim taab As Integer
    Dim bba As Integer
    ''' <summary>
    ''' Save mode: "n" makes ToolStripButton2_Click insert through saave, "o" makes it update the
    ''' selected row through updatee; any other value makes save do nothing.
    ''' </summary>
    Dim boi As String
    Dim dtt1 As String
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub DomainUpDown1_SelectedItemChanged(sender As Object, e As EventArgs) Handles DomainUpDown1.SelectedItemChanged

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' This handler and RadioButton2_CheckedChanged have the same body and read both buttons rather
    ''' than sender, so the result is the same whichever event fires first when the checked button
    ''' changes. Single mode fixes the range boxes at 1 and 20 and locks them; range mode unlocks
    ''' them.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox2.Text = 1
            TextBox2.Enabled = False
            TextBox3.Text = 20
            TextBox3.Enabled = False
        ElseIf RadioButton2.Checked = True Then
            TextBox2.Enabled = True
            TextBox3.Enabled = True
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox2.Text = 1
            TextBox2.Enabled = False
            TextBox3.Text = 20
            TextBox3.Enabled = False
        ElseIf RadioButton2.Checked = True Then
            TextBox2.Enabled = True
            TextBox3.Enabled = True
        End If
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry. The next taa01 is the last row's taa01 plus one after
    ''' ordering by taa01, so values 3, 5, 9 give 10; an empty table, or a last value that Val reads
    ''' as 0, gives 1.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            strSQL1 = "select * from libraa16 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            lod_view()
            boi = "n"
            ' Label4 holds the selected serial and Label5 its taa01; zero here blocks delete and
            ' update until a grid row is clicked.
            Label4.Text = 0
            Label5.Text = 0
            DomainUpDown1.Text = 2
            ' Checking RadioButton2 fires both CheckedChanged handlers, which unlock TextBox2 and
            ' TextBox3 before they get their defaults below.
            RadioButton2.Checked = True
            TextBox1.Text = ""
            TextBox2.Text = 1
            TextBox3.Text = 20
            TextBox3.Select()
            TextBox3.Focus()
            TextBox3.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    Private Sub Form28_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ' ToolStripButton1_Click calls lod_view as well, so the grid is filled twice during
            ' load.
            lod_view()
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from the whole table with no ORDER BY, so row order is whatever the
    ''' server returns. Columns map as Column2 to taa02, Column15 to taa03, Column12 to serial and
    ''' Column13 to taa01; DataGridView1_Click reads them back with the same mapping.
    ''' </summary>
    Sub lod_view()
        Try
            DataGridView1.Rows.Clear()
            strSQL3 = "select * from libraa16 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Rows.Add(count) requires a count of at least one, so an empty table skips adding
            ' rows and the loop below runs no times.
            If kk3 >= 0 Then
                DataGridView1.Rows.Add(kk3 + 1)
            End If
            For q = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(q)
                DataGridView1.Rows(q).Cells("Column2").Value = data_row3.Item("taa02")
                DataGridView1.Rows(q).Cells("Column15").Value = data_row3.Item("taa03")
                DataGridView1.Rows(q).Cells("Column12").Value = data_row3.Item("serial")
                DataGridView1.Rows(q).Cells("Column13").Value = data_row3.Item("taa01")
            Next
            coloring_rows_DataGridView1(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4818")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row colours starting with PowderBlue: four rows become PowderBlue, Ivory,
    ''' PowderBlue, Ivory. The string literals "0" and "1" are converted to Integer implicitly.
    ''' </summary>
    Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim i As Integer = dgv.Rows.Count - 1
            Dim colorRow As Integer
            For k As Integer = "0" To i Step 1
                If k = "0" Then
                    dgv.Rows(k).DefaultCellStyle.BackColor = Color.PowderBlue
                    colorRow = "1"
                Else
                    If colorRow = "1" Then
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.Ivory
                        colorRow = "0"
                    Else
                        dgv.Rows(k).DefaultCellStyle.BackColor = Color.PowderBlue
                        colorRow = "1"
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4822")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 ... into the row headers, skipping the grid's new-row placeholder so the
    ''' numbering matches the data rows only.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62
            Dim k As Integer = "1"
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = k.ToString
                    k = k + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4821")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
            ' Only single mode needs TextBox1; range mode takes its values from TextBox2 and
            ' TextBox3.
            If RadioButton1.Checked = True Then
                If TextBox1.Text.Trim = "" Then
                    TextBox1.Select()
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If
            If boi = "n" Then
                saave()
                lod_view()
            ElseIf boi = "o" Then
                ' Val of the serial label must be positive, so nothing is updated until a row has
                ' been selected. updatee reloads the grid itself, which is why this branch has no
                ' lod_view call.
                If Val(Label4.Text.Trim) <= 0 Then
                    Exit Sub
                End If
                updatee(Val(Label4.Text.Trim))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub
    ''' <summary>
    ''' Single mode inserts one row with taa01 equal to the last taa01 plus one, TextBox1 as taa02
    ''' and DomainUpDown1 as taa03. Range mode inserts one row per number from TextBox2 to TextBox3,
    ''' each with the next taa01.
    ''' </summary>
    Sub saave()
        Try
            Dim taab As Integer
            If RadioButton1.Checked = True Then
                strSQL2 = "select * from libraa16 order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    taab = Val(data_row2.Item("taa01"))
                    taab = taab + 1
                Else
                    taab = 1
                End If
                insert_record001("libraa16", taab, TextBox1.Text.Trim, DomainUpDown1.Text, "", "", "", "", "", "", "")
                boi = "n"
                DomainUpDown1.Text = 2
                TextBox1.Select()
                TextBox1.Focus()
                TextBox1.SelectAll()
            Else
                Dim fani As Integer = Val(TextBox2.Text.Trim)
                Dim tani As Integer = Val(TextBox3.Text.Trim)
                ' Values that are zero, negative or non-numeric become 1, so an empty From box
                ' starts at 1.
                If fani <= 0 Then
                    fani = 1
                End If
                If tani <= 0 Then
                    tani = 1
                End If
                strSQL2 = "select * from libraa16 order by taa01"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Unlike single mode, the increment happens inside the loop. With a last taa01
                    ' of 7 and the range 1 to 3, the rows inserted are (8, "1"), (9, "2") and (10,
                    ' "3"). If To is below From, the loop runs no times and nothing is inserted.
                    taab = Val(data_row2.Item("taa01"))
                Else
                    taab = 0
                End If
                For x As Integer = fani To tani Step 1
                    taab = taab + 1
                    insert_record001("libraa16", taab, x, DomainUpDown1.Text, "", "", "", "", "", "", "")
                Next
            End If
            ' insert_record001 shows its own errors and rethrows them, so this message appears
            ' only when every insert succeeded.
            MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub
    Public Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd1 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd1.CommandText = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
            For p As Integer = 0 To values.Length - 1
                oCmd1.Parameters.AddWithValue("@p" & (p + 1), If(values(p), ""))
            Next
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes taa01 back from Label5 unchanged, taa02 from TextBox1 and taa03 from DomainUpDown1,
    ''' and sets taa04 through taa10 to "". The row is matched by the serial passed in t1.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            update_record1("libraa16", "taa01", Label5.Text, "taa02", TextBox1.Text.Trim, "taa03", DomainUpDown1.Text, "taa04", "", "taa05", "", "taa06", "", "taa07", "", "taa08", "", "taa09", "", "taa10", "", t1)
            lod_view()
            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal ser1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQLUpdate As String
        strSQLUpdate = "update " & table_name & " set " & t1 & " = @v1, " & t3 & " = @v2 ," & t5 & " = @v3," & t7 & " = @v4," & t9 & " = @v5," & t11 & " = @v6," & t13 & " = @v7," & t15 & " = @v8," & t17 & " = @v9," & t19 & " = @v10 where serial = @ser1"
        Dim cmd As SqlCommand = New SqlCommand(strSQLUpdate, oCmd.Connection)
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20}
        For p As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@v" & (p + 1), If(values(p), ""))
        Next
        cmd.Parameters.AddWithValue("@ser1", If(ser1, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4820")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQLUpdate As String
        strSQLUpdate = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As SqlCommand = New SqlCommand(strSQLUpdate, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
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

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' The serial in Label4 must be positive, which holds only after a grid row has been
            ' clicked.
            If Val(Label4.Text) <= 0 Then Exit Sub
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
            delet_record1("libraa16", "serial", Label4.Text)
            lod_view()
            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        Try
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            Dim lblRow As Integer
            Dim lblcomp, y, x, z As String
            ' CurrentCell or CurrentRow is Nothing when no cell is current, and the exception this
            ' raises is swallowed so the click is simply ignored.
            Try
                Dim copCol As Integer
                copCol = DataGridView1.CurrentCell.ColumnIndex
                lblRow = DataGridView1.CurrentRow.Index.ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            ' Reads the cells with the mapping lod_view wrote: serial goes to Label4 as the key
            ' for update and delete, and taa01 goes to Label5 so updatee can write it back
            ' unchanged.
            lblcomp = DataGridView1.Rows(lblRow).Cells("Column2").Value
            y = DataGridView1.Rows(lblRow).Cells("Column15").Value
            x = DataGridView1.Rows(lblRow).Cells("Column12").Value
            z = DataGridView1.Rows(lblRow).Cells("Column13").Value
            TextBox1.Text = lblcomp
            DomainUpDown1.Text = y
            Label4.Text = x
            Label5.Text = z
            ' Switches save to update mode; only ToolStripButton1_Click sets it back to "n".
            boi = "o"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4864")
        End Try
    End Sub

End Class
