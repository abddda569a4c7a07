' Fills a row of a material grid from a pick list when focus enters it, and seeds defaults in a
' second grid. When ListBox3 gets focus with exactly one match, the current DataGrid1 row receives
' the item name, quantity 1, a value taken from ListBox9 at the same index, and a ComboBox text
' whose column depends on come_from (1 or 2). The pick panel GroupBox8 is then hidden and editing
' moves to the quantity column.
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    Private Sub ListBox3_Enter(sender As Object, e As EventArgs) Handles ListBox3.Enter
        If come_from = 1 Then
            Dim col = DataGrid1.CurrentCell.ColumnNumber
            Dim row = DataGrid1.CurrentCell.RowNumber
            Dim a As System.Windows.Forms.MouseEventArgs
            If ListBox3.Items.Count >= 1 Then
                ' Selecting index 0 gives SelectedItem and SelectedIndex values for the lines
                ' below. With two or more items, only this selection happens and the row stays
                ' unfilled.
                ListBox3.SetSelected(0, 1)
                If ListBox3.Items.Count = 1 Then
                    Try
                        ' The first call_mat uses the trimmed list text, because the row's column
                        ' 0 has not yet been overwritten.
                        call_mat(ListBox3.SelectedItem.ToString.Trim, row)
                        DataGrid1.Item(row, 0) = ListBox3.SelectedItem.ToString.Trim
                        DataGrid1.Item(row, 1) = 1
                        ' ListBox9 is read at ListBox3's index, so the two lists must stay in the
                        ' same order.
                        DataGrid1.Item(row, 2) = ListBox9.Items(ListBox3.SelectedIndex)
                        DataGrid1.Item(row, 3) = 0
                        ' Column 1 was just set to 1, so this keeps the numeric value of column 4;
                        ' for example "12.5" gives 12.5 and non-numeric text gives 0.
                        DataGrid1.Item(row, 4) = Val(DataGrid1.Item(row, 4).ToString) * Val(DataGrid1.Item(row, 1).ToString)
                        DataGrid1.Item(row, 5) = ComboBox2.Text
                        call_mat(DataGrid1.Item(row, 0), row)

                    Catch ex As Exception
                        ' On any failure the panel closes and the cursor returns to column 0 of
                        ' the same row so the item can be entered again.
                        GroupBox8.Visible = False
                        DataGrid1.Enabled = True
                        DataGrid1.Focus()
                        DataGrid1.CurrentCell = New DataGridCell(row, 0)
                        Exit Sub
                    End Try
                    ' The variable a is never assigned, so Label85_MouseMove receives Nothing as
                    ' its event arguments.
                    Call Label85_MouseMove(sender, a)
                    TextBox10.Text = ""
                    ListBox3.Items.Clear()
                    GroupBox8.Visible = False
                    DataGrid1.Enabled = True
                    DataGrid1.Focus()
                    matex1 = 0


                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(row, 1)

                End If


            End If
        ElseIf come_from = 2 Then
            Dim col = DataGrid1.CurrentCell.ColumnNumber
            Dim row = DataGrid1.CurrentCell.RowNumber
            Dim a As System.Windows.Forms.MouseEventArgs
            If ListBox3.Items.Count >= 1 Then
                ListBox3.SetSelected(0, 1)
                If ListBox3.Items.Count = 1 Then
                    Try
                        DataGrid1.Item(row, 0) = ListBox3.SelectedItem.ToString.Trim
                        DataGrid1.Item(row, 1) = 1
                        DataGrid1.Item(row, 2) = ListBox9.Items(ListBox3.SelectedIndex)
                        DataGrid1.Item(row, 3) = 0
                        DataGrid1.Item(row, 4) = 0
                        DataGrid1.Item(row, 6) = ComboBox3.Text
                        call_mat(DataGrid1.Item(row, 0), row)

                    Catch ex As Exception
                        GroupBox8.Visible = False
                        DataGrid1.Enabled = True
                        DataGrid1.Focus()
                        DataGrid1.CurrentCell = New DataGridCell(row, 0)
                        Exit Sub
                    End Try
                    Call Label85_MouseMove(sender, a)
                    TextBox10.Text = ""
                    ListBox3.Items.Clear()
                    GroupBox8.Visible = False
                    DataGrid1.Enabled = True
                    DataGrid1.Focus()
                    matex1 = 0


                    DataGrid1.Focus()
                    DataGrid1.CurrentCell = New DataGridCell(row, 1)
                End If


            End If
        End If
    End Sub

    Private Sub DataGrid3_Enter(sender As Object, e As EventArgs) Handles DataGrid3.Enter
        Dim col = DataGrid3.CurrentCell.ColumnNumber
        Dim row = DataGrid3.CurrentCell.RowNumber
        ' Defaults are written only when the first row is still empty, so rows already filled in
        ' are not overwritten.
        If row = 0 And DataGrid3.Item(row, 0).ToString = "" Then
            DataGrid3.Item(row, 1) = 1
            DataGrid3.Item(row, 3) = 0
            DataGrid3.Item(row, 4) = 0
            DataGrid3.Item(row, 5) = 0
            DataGrid3.Item(row, 6) = ComboBox3.Text
        End If
    End Sub
End Class
