' Sets up a blank entry: the "new" toolbar handler confirms discarding an in-progress entry,
' proposes the next number from the highest bnumber in bond1, then resets every input, label,
' picture and tab and reloads the lookup lists. cler_datagrid rebuilds the grid with 400 empty
' rows, stripes and numbers them, and fills the combo columns from drarador026 and a fixed list.
' The context-menu handlers insert or remove rows around the current row and then redo the
' striping and numbering. Shared state: hlaa becomes "n" once an entry is started, and uu holds
' the row index last taken from the grid's current row.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The data_adapter22 to strSQL22 fields are only used by lode_comb19 to read mklfa rows.
    ''' </summary>
    Dim data_adapter22 As SqlDataAdapter
    Dim data_row22 As DataRow
    ''' <summary>
    ''' kk22 holds the last row index (Count - 1), so it is -1 on an empty result and the fill loop
    ''' then runs zero times.
    ''' </summary>
    Dim kk22 As Integer
    Dim strSQL22 As String
    ''' <summary>
    ''' kk1 is the last index of the top-1 result from bond1, so it is 0 when a voucher exists and
    ''' -1 when the table is empty.
    ''' </summary>
    Dim kk1 As Integer
    Dim strSQL2 As String
    Dim new_number As Integer
    ''' <summary>
    ''' now_orderz is set back to 1000000 each time a new entry is started.
    ''' </summary>
    Dim now_orderz As Integer
    ''' <summary>
    ''' hlaa is "n" while a new entry is open; ToolStripButton1 checks it to decide whether to ask
    ''' before wiping the current one.
    ''' </summary>
    Dim hlaa As String

    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel9 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            save_b = 1
            ' The prompt only appears when an entry is already open and lap_datagridveiw1 leaves
            ' cr11 at 0 or more; cancelling exits before anything is reset.
            If hlaa = "n" Then
                Call lap_datagridveiw1()
                If cr11 >= 0 Then
                    If MessageBox.Show("لقد قمت بالضغط على زر جديد هل تريد الغاء الاضافات الحالية على السند بالتاكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
                End If
            End If
            TextBox1.Select()
            ' Sorting by bnumber descending with top 1 returns just the highest existing number.
            strSQL1 = "select top 1 * from bond1 order by bnumber DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Empty table: the start number is bas782 if it is positive, otherwise 1. Otherwise
            ' the number is last + 1; for example, a highest bnumber of 57 proposes 58.
            If kk1 < 0 Then
                If Val(bas782) <= 0 Then
                    new_number = "1"
                Else
                    new_number = Val(bas782)
                End If
            ElseIf kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                new_number = data_row1.Item("bnumber")
                new_number = new_number + 1
            Else
                new_number = 1
            End If
            old_num = 0
            now_orderz = "1000000"
            ToolStripTextBox1.Text = new_number

            Call lode_comb3()
            Call cler_datagrid()
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton4.Enabled = False
            lode_comb19()
            ComboBox19.Text = ""
            DomainUpDown1.Text = "1"  'كود المندوب 
            ToolStripLabel3.Text = user_name
            ToolStripLabel8.Text = ""
            TextBox1.Text = ""
            TextBox8.Text = ""
            RichTextBox1.Text = ""
            TextBox6.Text = 1   'السعر
            DateTimePicker1.Value = Now.Date ' التاريخ
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            Label9.Text = "0"
            Label10.Text = "0"
            Label11.Text = "0"
            Label12.Text = "0"
            Label27.Text = "0"
            Label18.Text = "0"
            Label30.Text = ""
            ' Set after the reset so the next click on this button asks before discarding this
            ' entry.
            hlaa = "n"
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
            DataGridView1.Rows(0).Cells(0).Selected = True
            TextBox4.Text = ""
            Label15.Text = ""
            Label16.Text = ""
            Label17.Text = ""
            TextBox7.Text = ""
            ImageList1.Images.Clear()
            ListView2.Items.Clear()
            PictureBox5.ImageLocation = ""
            PictureBox5.Image = Nothing
            PictureBox2.ImageLocation = ""
            PictureBox2.Image = Nothing
            TabControl1.SelectedTab = TabItem1
            TabControlPanel2.Enabled = False
            draft1 = 0
            draft2 = "draft"
            ToolStripButton11.Enabled = True
            ToolStripLabel9.Visible = False
            edit_work = 1 '1 ادخال -   2 تعديل - 
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any exception ends the reset where it happened, so some controls may keep old
            ' values; the code R1211 identifies this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1211")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox19 with mklfa2 and ComboBox29 with mklfa10, row by row from mklfa rows with
    ''' mklfa8 = 1 sorted by mklfa2, so the same index in both lists refers to the same row.
    ''' Clearing first keeps repeated calls from duplicating items.
    ''' </summary>
    Sub lode_comb19()
        Try
            ComboBox19.Items.Clear()
            ComboBox29.Items.Clear()
            strSQL22 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            For i = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i)
                ComboBox19.Items.Add(data_row22.Item("mklfa2"))
                ComboBox29.Items.Add(data_row22.Item("mklfa10"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1212")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces all grid rows with 400 blank ones, then stripes and numbers them. DoEvents lets the
    ''' form repaint between these steps. Errors while loading the column lists are swallowed, which
    ''' can leave the columns empty or partly filled.
    ''' </summary>
    Sub cler_datagrid()

        DataGridView1.Rows.Clear()
        Application.DoEvents()
        DataGridView1.Rows.Add(400)

        Application.DoEvents()

        Call coloring_rows_DataGridView(DataGridView1)
        Call AutoNumberDataGridRows(DataGridView1)
        Application.DoEvents()
        Try
            strSQL2 = "select * from drarador026 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Both lists are cleared before filling so each call starts fresh instead of
            ' appending.
            Column10.Items.Clear()
            Column11.Items.Clear()
            ' Column10 and Column11 are filled side by side from each drarador026 row, so their
            ' item positions match.
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                Column10.Items.Add(data_row2.Item("taa01"))
                Column11.Items.Add(data_row2.Item("taa02"))
            Next

            'نوع الفاتورة
            Column17.Items.Clear()
            ' The empty first item lets a row carry no invoice type.
            Column17.Items.Add("")
            Column17.Items.Add("مشتريات بنسبة اساسية")
            Column17.Items.Add("استيرادات بنسبة اساسية")
            Column17.Items.Add("استيرادات بحتساب عكسي")
            Column17.Items.Add("مشتريات بنسبة صفرية")
            Column17.Items.Add("مشتريات بنسبة معفاة")
            Column17.Items.Add("مرتجع مشتريات بنسبة اساسية")
            Column17.Items.Add("مبيعات نسبة اساسية")

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Alternates row colours starting with Lavender at row 0; z flips on each row, so rows 0, 1,
    ''' 2, 3 get Lavender, Ivory, Lavender, Ivory. Callers rerun it after every insert or removal
    ''' because shifted rows would otherwise break the pattern.
    ''' </summary>
    Sub coloring_rows_DataGridView(dgv As System.Windows.Forms.DataGridView)
        Dim z As Integer
        Try
            For i = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    z = 1
                Else
                    If z = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        z = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        z = 1
                    End If
                End If

            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3… into each row header, skipping the new-row placeholder so it gets no number.
    ''' The header width is always set on DataGridView1, whichever grid is passed in.
    ''' </summary>
    Sub AutoNumberDataGridRows(dgv As System.Windows.Forms.DataGridView)
        Dim row_index As Integer

        Try
            DataGridView1.RowHeadersWidth = 62

            row_index = 1
            For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = row_index.ToString()
                    row_index = row_index + 1
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' Val gives 0 for empty or non-numeric text, so any such value is replaced by 1. The
        ' assignment raises TextChanged again, but 1 is not 0, so it does not repeat.
        If Val(TextBox6.Text.Trim) = "0" Then TextBox6.Text = 1
    End Sub

    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter acts like a double-click on the list, and Escape runs Button2's click handler.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ListBox1_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Call Button2_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Inserts a blank row at the current index, pushing the current row down one place.
        uu = DataGridView1.CurrentRow().Index
        DataGridView1.Rows.Insert(uu)
        Call coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserts a blank row just below the current row.
        DataGridView1.Rows.Insert(uu + 1)
        Call coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        uu = DataGridView1.CurrentRow.Index
        ' Deletes the current row; the restriping and renumbering that follow close the gap.
        DataGridView1.Rows.RemoveAt(uu)
        Call coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        uu = DataGridView1.CurrentRow.Index
        nme = DataGridView1.Rows(uu).Cells("Column13").Value
        ' Form16 only opens when Column13 of the current row has a value. It receives this form's
        ' date as both its start and end date, and tb_book is set to 1 before it is shown.
        If nme <> "" Then
            tb_book = 1
            With New Form16
                .DateTimePicker1.Value = Me.DateTimePicker1.Value
                .DateTimePicker2.Value = Me.DateTimePicker1.Value
                .Show()
            End With
        End If
    End Sub

    Private Sub DataGridView1_RowLeave(sender As System.Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowLeave
        ' When dooff120 is 2, the handler does nothing.
        If dooff120 = 2 Then Exit Sub
        Try
            ' EndEdit commits the cell being edited before the row is left, and uu then records
            ' the current row. Any error here is ignored.
            DataGridView1.EndEdit()
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            uu = DataGridView1.CurrentRow().Index
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            DataGridView1.EndEdit()
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            ' The index is turned into a string and converted back when stored in uu. Like
            ' RowLeave, this commits the pending edit, and any error is ignored.
            uu = DataGridView1.CurrentRow.Index.ToString
        Catch ex As Exception

        End Try
    End Sub

End Class
