' Loads the detail rows for the master row the user clicks in DataGridView1 and shows them in
' DataGridView2. It reads the row's code and fills Column6's choice list from drarador025. It then
' looks up drarador028 for that code and row index and calls insert_record22 when there is no
' match or update_recod when there is one. Finally it reloads the rows by taa05 and colors and
' numbers them. Any exception is shown in a message box.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseUp
        Try
            DataGridView2.Rows.Clear()
            uu = DataGridView1.CurrentRow.Index
            ' DataGridView2 is already cleared at this point, so a row with no code in Column1
            ' leaves the detail grid empty.
            If DataGridView1.Rows(uu).Cells("Column1").Value = "" Then Exit Sub
            ' These values go into fields outside this handler, so they outlive the click.
            eeetty = DataGridView1.Rows(uu).Cells("Column1").Value
            aaaddy = DataGridView1.Rows(uu).Cells("Column22").Value
            color_nf = DataGridView1.Rows(uu).Cells("Column15").Value
            ' The detail rows are keyed by the master code plus this grid row index, stored as
            ' text. The form's Load makes DataGridView1's columns not sortable so that a row keeps
            ' its index.
            n_row_n = uu
            Dim com1 As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn = Me.DataGridView2.Columns("Column6")
            ' Clearing first keeps choices from an earlier row from staying in the list.
            com1.Items.Clear()
            strSQL1 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", Convert.ToString(DataGridView1.Rows(uu).Cells("Column1").Value))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, not the count: one match gives 0 and no match gives -1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The choice list is filled only when exactly one drarador025 row matches. Zero or
            ' several matches leave it empty.
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' The second query lists every active code whose taa03 equals the selected code's
                ' taa03. The selected code itself is one of them, since it matched the first
                ' query.
                Dim mnmnm As String = data_row1("taa03")
                strsql11 = "select * from drarador025 where taa03 = @taa03 and taa440 ='1'"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@taa03", Convert.ToString(mnmnm))
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                kk11 = data_set11.Tables(0).Rows.Count - 1
                For i = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(i)
                    com1.Items.Add(data_row11("taa01"))
                Next i
            End If
            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", Convert.ToString(DataGridView1.Rows(uu).Cells("Column1").Value))
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", Convert.ToString(n_row_n))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' With two or more detail rows, kk2 is 1 or more, so neither call below runs.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 < 0 Then
                ' No detail row exists yet, so this call passes the code twice, Column22 twice, 0,
                ' the row index and "".
                insert_record22("drarador028", DataGridView1.Rows(uu).Cells("Column1").Value, DataGridView1.Rows(uu).Cells("Column1").Value, DataGridView1.Rows(uu).Cells("Column22").Value, DataGridView1.Rows(uu).Cells("Column22").Value, 0, n_row_n, "")
            ElseIf kk2 = 0 Then
                ' Exactly one detail row exists, so this call passes it the current Column22
                ' value.
                update_recod("drarador028", DataGridView1.Rows(uu).Cells("Column22").Value, DataGridView1.Rows(uu).Cells("Column1").Value, n_row_n)
            End If



            ' The rows are read again so the grid shows the table as it stands after the calls
            ' above.
            strSQL1 = "select * from drarador028 where taa01 = @taa01 and taa06 = @taa06 order by taa05  "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", Convert.ToString(DataGridView1.Rows(uu).Cells("Column1").Value))
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa06", Convert.ToString(n_row_n))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ' Row i is the one just added only because the grid was cleared at the start.
                DataGridView2.Rows.Add()
                DataGridView2.Rows(i).Cells("Column5").Value = data_row2("taa01")
                DataGridView2.Rows(i).Cells("Column6").Value = data_row2("taa02")
                DataGridView2.Rows(i).Cells("Column8").Value = data_row2("taa03")
                DataGridView2.Rows(i).Cells("Column9").Value = data_row2("taa04")
                DataGridView2.Rows(i).Cells("Column11").Value = data_row2("taa05")
            Next i
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            ' Any step that fails stops the rest, so the grid may be only partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3158")
        End Try
    End Sub
End Class
