' Reloads a saved invoice into the form and keeps the per-line options table in step with the
' options grid. The Leave handler reads the drarador36 rows for the number and kind, fills the
' header from the last row and one DataGridView1 row per line, then rebuilds drarador028 from
' drarador30. CellBeginEdit keeps the edited row and its earlier Column6 value in ron2 and
' nnra_130, and CellEndEdit rewrites drarador028 for eeetty and n_row_n from DataGridView2.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads invoice ToolStripTextBox1 of kind ComboBox5 (ffar) from drarador36, the way sa wrote
    ''' it with insert_record141: the header from the last row, one grid line per row (taa48 is
    ''' the line index), and the line options of drarador30 back into the working table
    ''' drarador028. An unknown number starts a new invoice, as in the other invoice screens.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try
            ' dao is set to 1 only around this method's own TextBox3.Select() below, so a Leave
            ' raised by that focus change returns here at once instead of loading again.
            If dao = 1 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Val reads the leading number, so a blank or text such as "abc" gives 0 and exits,
            ' while "12x" gives 12; leaving the Try this way still runs the Finally that restores
            ' the cursor.
            If Val(ToolStripTextBox1.Text.Trim) < 1 Then Exit Sub
            ffar = ComboBox5.Text.Trim
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from drarador36 where taa01 = @taa01 and taa07 = @taa07 order by taa48", CSUD)
            ' The number goes through Val and CStr, so " 007" is searched as "7".
            da.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(ToolStripTextBox1.Text.Trim)))
            da.SelectCommand.Parameters.AddWithValue("@taa07", If(ffar, ""))
            da.Fill(ds)
            ' kk is the index of the last row; with the rows ordered by taa48 the header comes
            ' from the highest line index, and -1 means nothing was saved.
            Dim kk As Integer = ds.Tables(0).Rows.Count - 1
            If kk < 0 Then
                ToolStripButton1_Click(sender, e)
                Exit Sub
            End If
            ' first is 1 while the grid is filled and goes back to 0 both after the load and in
            ' Finally, so an error cannot leave it set.
            first = 1
            cler_datagrid()
            Dim r As DataRow = ds.Tables(0).Rows(kk)
            now_number_bill = Val(r("taa01"))
            ToolStripTextBox1.Text = now_number_bill
            old_orderz = Val(r("taa46").ToString)
            now_orderz = r("taa46").ToString
            TextBox2.Text = r("taa02").ToString
            Label29.Text = r("taa03").ToString
            TextBox7.Text = r("taa04").ToString
            TextBox3.Text = r("taa05").ToString
            ComboBox19.Text = r("taa06").ToString
            ComboBox14.Text = r("taa08").ToString
            ComboBox20.Text = r("taa09").ToString
            TextBox4.Text = r("taa10").ToString
            ComboBox3.Text = r("taa11").ToString
            DomainUpDown1.Text = r("taa12").ToString
            Label48.Text = r("taa13").ToString
            Label216.Text = r("taa14").ToString
            TextBox1.Text = r("taa15").ToString
            ComboBox2.Text = r("taa16").ToString
            ComboBox1.Text = r("taa17").ToString
            TextBox9.Text = r("taa18").ToString
            ComboBox4.Text = r("taa19").ToString
            ' Assigned without ToString, so a taa20 value that is not a date throws and ends in
            ' the Catch message.
            DateTimePicker1.Value = r("taa20")
            ComboBox6.Text = r("taa22").ToString
            ComboBox7.Text = r("taa23").ToString
            ComboBox8.Text = r("taa24").ToString
            TextBox15.Text = r("taa28").ToString
            TextBox11.Text = r("taa29").ToString
            TextBox12.Text = r("taa30").ToString
            Label22.Text = r("taa32").ToString
            TextBox6.Text = r("taa33").ToString
            TextBox17.Text = r("taa34").ToString
            ToolStripLabel3.Text = r("taa45").ToString
            ComboBox11.Text = r("taa58").ToString
            ComboBox13.Text = r("taa59").ToString
            TextBox13.Text = r("taa62").ToString
            TextBox14.Text = r("taa63").ToString
            ' Only the missing rows are added: five stored lines (kk = 4) in a grid of three rows
            ' add two, and a larger grid is left as it is.
            If kk + 1 > DataGridView1.Rows.Count Then DataGridView1.Rows.Add(kk + 1 - DataGridView1.Rows.Count)
            For i As Integer = 0 To kk
                r = ds.Tables(0).Rows(i)
                With DataGridView1.Rows(i)
                    .Cells("Column1").Value = r("taa35")
                    .Cells("Column2").Value = r("taa36")
                    .Cells("Column15").Value = r("taa37")
                    .Cells("Column12").Value = r("taa38")
                    .Cells("Column13").Value = r("taa39")
                    .Cells("Column22").Value = r("taa40")
                    .Cells("Column21").Value = r("taa41")
                    .Cells("Column3").Value = r("taa42")
                    .Cells("Column7").Value = r("taa43")
                    .Cells("Column10").Value = r("taa44")
                    .Cells("Column14").Value = r("taa49")
                    .Cells("Column18").Value = r("taa56")
                    .Cells("Column19").Value = r("taa57")
                    .Cells("Column16").Value = r("taa60")
                    .Cells("Column17").Value = r("taa61")
                    .Cells("Column20").Value = r("taa66")
                End With
            Next
            ' The options of each line come back into drarador028, where the grid reads them.
            delet_record1("drarador028")
            Dim ds30 As New DataSet
            Dim da30 As New SqlDataAdapter("select * from drarador30 where taa07 = @taa07 and taa08 = @taa08", CSUD)
            ' Options are matched by invoice number in taa07 and kind in taa08, the pair
            ' drarador36 keeps in taa01 and taa07.
            da30.SelectCommand.Parameters.AddWithValue("@taa07", CStr(now_number_bill))
            da30.SelectCommand.Parameters.AddWithValue("@taa08", If(ffar, ""))
            da30.Fill(ds30)
            For Each r30 As DataRow In ds30.Tables(0).Rows
                ' taa01 is passed fifth and taa06 sixth, the slots CellEndEdit fills from Column11
                ' and n_row_n, so both paths write drarador028 in one layout.
                insert_record22("drarador028", r30("taa02").ToString, r30("taa03").ToString, r30("taa04").ToString, r30("taa05").ToString, r30("taa01").ToString, r30("taa06").ToString, "")
            Next
            first = 0
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ToolStripButton3.Enabled = True
            ToolStripButton4.Enabled = True
            new_billl = 0
            dao = 1
            TextBox3.Select()
            dao = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1123")
        Finally
            first = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the row and the option it held before the edit, as DataGridView2's mouse handlers
    ''' read them (ron2, nnra_130).
    ''' </summary>
    Private Sub DataGridView2_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView2.CellBeginEdit
        Try
            ' With no current row the access throws and ron2 falls back to row 0.
            ron2 = DataGridView2.CurrentRow.Index.ToString
        Catch ex As Exception
            ron2 = 0
        End Try
        ' Read in CellBeginEdit, before the edit commits, so nnra_130 holds the option the row had
        ' before the change.
        nnra_130 = DataGridView2.Rows(ron2).Cells("Column6").Value
    End Sub

    ''' <summary>
    ''' Writes the options grid back into drarador028 for the current line (eeetty, n_row_n), in
    ''' the columns DataGridView1_SelectionChanged reads them from.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Try
            If eeetty = "" Then Exit Sub
            ' Called with taa01 = eeetty and taa06 = n_row_n; after it, every filled grid row is
            ' inserted again rather than only the edited one.
            delet_record99("drarador028", "taa01", eeetty, "taa06", n_row_n)
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                With DataGridView2.Rows(i)
                    ' Convert.ToString turns an empty cell's Nothing into "", so the placeholder
                    ' new row and rows without a Column5 value are skipped.
                    If .IsNewRow OrElse Convert.ToString(.Cells("Column5").Value) = "" Then Continue For
                    insert_record22("drarador028", Convert.ToString(.Cells("Column5").Value), Convert.ToString(.Cells("Column6").Value), Convert.ToString(.Cells("Column8").Value),
                                    Convert.ToString(.Cells("Column9").Value), Convert.ToString(.Cells("Column11").Value), n_row_n, "")
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4382")
        End Try
    End Sub
End Class
