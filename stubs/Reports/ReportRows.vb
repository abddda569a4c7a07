' Part of the report stand-ins (Crystal Reports and ReportViewer): the grid pages on which the viewers
' show the rows handed to a report, one page a table or data source, and the printing of those rows.
Imports System.Drawing.Printing

Friend Class ReportRows
    Inherits TabControl

    Private printLines As List(Of String)
    Private printIndex As Integer

    Friend Sub New()
        Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' True makes the grids' columns share the viewer's width.
    ''' </summary>
    Friend Property FillWidth As Boolean

    Friend Sub Add(ByVal name As String, ByVal dataRows As Object)
        Dim grid As New DataGridView
        grid.Dock = DockStyle.Fill
        grid.ReadOnly = True
        grid.AllowUserToAddRows = False
        If FillWidth Then grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        grid.DataSource = dataRows
        Dim page As New TabPage(name)
        page.Controls.Add(grid)
        TabPages.Add(page)
    End Sub

    ''' <summary>
    ''' Shows the print dialog and prints every page's rows, one line a row, when it is confirmed.
    ''' </summary>
    Friend Function PrintDialog(ByVal documentName As String) As DialogResult
        Using document As New PrintDocument, dialog As New System.Windows.Forms.PrintDialog
            document.DocumentName = documentName
            AddHandler document.PrintPage, AddressOf PrintPage
            dialog.Document = document
            PrintDialog = dialog.ShowDialog(Me)
            If PrintDialog = DialogResult.OK Then
                printLines = New List(Of String)
                printLines.Add(documentName)
                For Each page As TabPage In TabPages
                    Dim grid As DataGridView = page.Controls(0)
                    printLines.Add("")
                    printLines.Add(page.Text)
                    printLines.Add(String.Join(vbTab, grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
                    For Each row As DataGridViewRow In grid.Rows
                        printLines.Add(String.Join(vbTab, row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue & ""))))
                    Next
                Next
                printIndex = 0
                document.Print()
            End If
        End Using
    End Function

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim y As Single = e.MarginBounds.Top
        Dim lineHeight As Single = Font.GetHeight(e.Graphics)
        While printIndex < printLines.Count AndAlso y + lineHeight <= e.MarginBounds.Bottom
            e.Graphics.DrawString(printLines(printIndex), Font, Brushes.Black, e.MarginBounds.Left, y)
            y += lineHeight
            printIndex += 1
        End While
        e.HasMorePages = printIndex < printLines.Count
    End Sub
End Class
