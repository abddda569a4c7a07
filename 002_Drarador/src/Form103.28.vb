' When grid editing begins, stores the current row's Column4 value in wd1 if the edited column
' index is 6; otherwise wd1 is cleared.
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Private wd1 As String

    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Any exception, such as having no current cell, is swallowed, and wd1 keeps its previous
        ' value.
        Try

            Dim aa As Integer = DataGridView1.CurrentCell.ColumnIndex
            ' Index.ToString is converted back to Integer implicitly, so o is the current row
            ' index.
            Dim o As Integer = DataGridView1.CurrentRow.Index.ToString

            If aa = 6 Then
                ' DBNull maps to an empty string, because assigning DBNull to a String would
                ' throw.
                If IsDBNull(DataGridView1.Rows(o).Cells("Column4").Value) Then
                    wd1 = ""
                Else
                    wd1 = DataGridView1.Rows(o).Cells("Column4").Value
                End If
            Else
                wd1 = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
