' Paints a DataGridView's rows in alternating Lavender and Ivory and writes sequence numbers into
' its row headers. Neither routine depends on the other, and each shows any exception in a message
' box instead of throwing.
Imports System.Data.OleDb

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

#Region "TWO METHODS IDENTICAL TO A FORM IN RECEIPT"
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim colorFlag As Integer
        Try
            For q As Integer = 0 To dgv.Rows.Count - 1
                ' The first row is always Lavender, and colorFlag flips on each later row, so rows
                ' 0, 1, 2 get Lavender, Ivory, Lavender.
                If (q = 0) Then
                    dgv.Rows(q).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                ElseIf (colorFlag = 1) Then
                    dgv.Rows(q).DefaultCellStyle.BackColor = Color.Ivory
                    colorFlag = 0
                Else
                    dgv.Rows(q).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2135")
        End Try
    End Sub
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' A fixed header width leaves room for the numbers.
            dgv.RowHeadersWidth = 62
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row placeholder stays unnumbered, so three data rows read 1, 2, 3.
                If row.IsNewRow Then Continue For
                row.HeaderCell.Value = rowNumber.ToString
                rowNumber = rowNumber + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A2137")
        End Try
    End Sub
#End Region
End Class
