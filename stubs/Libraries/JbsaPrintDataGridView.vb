' Stands in for JbsaPrintDataGridView (PrintJbsaDataGridView.Print_Grid, a grid-printing library that can't be had):
' prints the grid's visible columns and rows through a PrintDocument, shown first in a PrintPreviewDialog.
Imports System.Drawing.Printing

Namespace JbsaPrintDataGridView

    Public Class PrintJbsaDataGridView

        Public Shared Sub Print_Grid(dgv As DataGridView)
            Dim columns As New List(Of DataGridViewColumn)
            For Each column As DataGridViewColumn In dgv.Columns
                If column.Visible Then columns.Add(column)
            Next
            columns.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            Dim rightToLeft As Boolean = dgv.RightToLeft = Windows.Forms.RightToLeft.Yes
            Dim totalWidth As Integer = 0
            For Each column As DataGridViewColumn In columns
                totalWidth += column.Width
            Next
            Dim nextRow As Integer = 0

            Using document As New PrintDocument
                document.DocumentName = dgv.Name
                AddHandler document.BeginPrint, Sub(sender As Object, e As PrintEventArgs) nextRow = 0
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim bounds As Rectangle = e.MarginBounds
                        Dim scale As Single = CSng(bounds.Width / Math.Max(totalWidth, 1))
                        Dim rowHeight As Single = dgv.Font.GetHeight(e.Graphics) + 6
                        Dim format As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                        If rightToLeft Then format.FormatFlags = StringFormatFlags.DirectionRightToLeft
                        Dim y As Single = bounds.Top
                        Using bold As New Font(dgv.Font, FontStyle.Bold)
                            DrawRow(e.Graphics, columns, Nothing, bold, bounds, scale, y, rowHeight, rightToLeft, format)
                        End Using
                        y += rowHeight
                        Do While nextRow < dgv.Rows.Count AndAlso y + rowHeight <= bounds.Bottom
                            Dim row As DataGridViewRow = dgv.Rows(nextRow)
                            If row.Visible AndAlso Not row.IsNewRow Then
                                DrawRow(e.Graphics, columns, row, dgv.Font, bounds, scale, y, rowHeight, rightToLeft, format)
                                y += rowHeight
                            End If
                            nextRow += 1
                        Loop
                        e.HasMorePages = nextRow < dgv.Rows.Count
                    End Sub

                Using preview As New PrintPreviewDialog
                    preview.Document = document
                    preview.ShowDialog()
                End Using
            End Using
        End Sub

        ''' <summary>Draws one line of cells: the header texts when row is Nothing, else the row's formatted values.</summary>
        Private Shared Sub DrawRow(g As Graphics, columns As List(Of DataGridViewColumn), row As DataGridViewRow, font As Font, bounds As Rectangle, scale As Single, y As Single, height As Single, rightToLeft As Boolean, format As StringFormat)
            Dim x As Single = If(rightToLeft, bounds.Right, bounds.Left)
            For Each column As DataGridViewColumn In columns
                Dim width As Single = column.Width * scale
                If rightToLeft Then x -= width
                Dim cell As New RectangleF(x, y, width, height)
                Dim text As String = If(row Is Nothing, column.HeaderText, Convert.ToString(row.Cells(column.Index).FormattedValue))
                g.DrawRectangle(Pens.Black, cell.X, cell.Y, cell.Width, cell.Height)
                g.DrawString(text, font, Brushes.Black, cell, format)
                If Not rightToLeft Then x += width
            Next
        End Sub

    End Class

End Namespace
