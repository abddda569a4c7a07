' Whenever a grid cell starts editing, copies that row's Column4 value into l_u_nm1.
Imports System.Data.SqlClient

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            Dim i As Integer
            Try
                i = Me.DataGridView1.CurrentRow.Index
            Catch ex As Exception
                ' With no current row, reading Index throws, so row 0 is read instead.
                i = 0
            End Try

            ' If this read fails, the empty outer Catch leaves l_u_nm1 unchanged.
            l_u_nm1 = DataGridView1.Rows(i).Cells("Column4").Value

        Catch ex As Exception

        End Try
    End Sub
End Class
