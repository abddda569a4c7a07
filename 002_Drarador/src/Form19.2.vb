' Exports the rows of one of two grids into a new, visible Excel workbook through late-bound COM
' when the toolbar button is clicked. RadioButton4 picks a detailed export from DataGridView1.
' RadioButton5 picks a summary export from DataGridView2, where RadioButton6 or RadioButton7
' chooses the wider or narrower column set. Each path first calls its lap_datagridveiw routine,
' then writes a header row, one numbered row per grid row up to the form-level index cr11, and
' three pairs of label texts under the data. Any exception stops the export and is shown in a
' message box.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows.Forms

Partial Public Class Form19
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' If neither RadioButton4 nor RadioButton5 is checked, the click does nothing.
            If RadioButton4.Checked = True Then

                ' Runs before any header or cell of DataGridView1 is read, so the export sees the
                ' grid as this routine leaves it.
                lap_datagridveiw1()
                Dim name1, name2, name10, name11, name12, name13, name20, name21 As String
                Dim xlapp, xlwb As Object
                Dim i, x As Integer
                Dim RowNumber As Integer

                xlapp = CreateObject("Excel.Application")
                xlapp.visible = True
                xlapp.workbooks.add
                ' xlwb holds the first sheet of the new workbook, not the workbook itself, so
                ' every later cells, Name and Range call acts on that sheet.
                xlwb = xlapp.sheets.item(1)
                xlapp.SheetsInNewWorkbook = 1

                Dim brf1, brf2, brf3, brf4, brf5, brf6, brf10, brf20 As String

                ' Header indexes 0-5, 9 and 10 fill columns B-I in the same order that the loop
                ' writes the named cells Column1, Column2, Column12, Column19, Column13, Column20,
                ' Column14 and Column17, so the two lists must change together when grid columns
                ' change.
                brf1 = DataGridView1.Columns(0).HeaderText
                brf2 = DataGridView1.Columns(1).HeaderText
                brf3 = DataGridView1.Columns(2).HeaderText
                brf4 = DataGridView1.Columns(3).HeaderText
                brf5 = DataGridView1.Columns(4).HeaderText
                brf6 = DataGridView1.Columns(5).HeaderText

                brf10 = DataGridView1.Columns(9).HeaderText
                brf20 = DataGridView1.Columns(10).HeaderText

                xlwb.cells(1, 1).value = "سطر"
                xlwb.cells(1, 2).value = brf1
                xlwb.cells(1, 3).value = brf2
                xlwb.cells(1, 4).value = brf3
                xlwb.cells(1, 5).value = brf4
                xlwb.cells(1, 6).value = brf5
                xlwb.cells(1, 7).value = brf6
                xlwb.cells(1, 8).value = brf10
                xlwb.cells(1, 9).value = brf20

                ' cr11 is an inclusive last row index. Sheet row i + 2 leaves row 1 for headers,
                ' and column A gets the 1-based counter x. If cr11 passes the grid's last row,
                ' Rows(i) throws and the export stops there.
                For i = 0 To cr11
                    ' Each cell value goes through an implicit String conversion, and a value that
                    ' cannot convert raises an exception that the Catch handles.
                    name1 = DataGridView1.Rows(i).Cells("Column1").Value
                    name2 = DataGridView1.Rows(i).Cells("Column2").Value
                    name10 = DataGridView1.Rows(i).Cells("Column12").Value
                    name11 = DataGridView1.Rows(i).Cells("Column19").Value
                    name12 = DataGridView1.Rows(i).Cells("Column13").Value
                    name13 = DataGridView1.Rows(i).Cells("Column20").Value
                    name20 = DataGridView1.Rows(i).Cells("Column14").Value
                    name21 = DataGridView1.Rows(i).Cells("Column17").Value

                    x = i + 1
                    xlwb.cells(i + 2, 1).value = x
                    xlwb.cells(i + 2, 2).value = name1
                    xlwb.cells(i + 2, 3).value = name2
                    xlwb.cells(i + 2, 4).value = name10
                    xlwb.cells(i + 2, 5).value = name11
                    xlwb.cells(i + 2, 6).value = name12
                    xlwb.cells(i + 2, 7).value = name13
                    xlwb.cells(i + 2, 8).value = name20
                    xlwb.cells(i + 2, 9).value = name21

                    RowNumber = x

                Next
                ' RowNumber ends as cr11 + 1. For example, cr11 = 4 puts data in rows 2-6 and
                ' these label pairs in rows 7, 8 and 9, directly under the data. If the loop never
                ' runs, RowNumber stays 0 and the pairs land in rows 2-4.
                xlwb.cells(RowNumber + 2, 3).value = Label25.Text
                xlwb.cells(RowNumber + 2, 4).value = Label21.Text

                xlwb.cells(RowNumber + 3, 3).value = Label27.Text
                xlwb.cells(RowNumber + 3, 4).value = Label23.Text

                xlwb.cells(RowNumber + 4, 3).value = Label10.Text
                xlwb.cells(RowNumber + 4, 4).value = Label7.Text

                ' Renames the sheet tab, not the workbook.
                xlwb.Name = "مركز كلفة تفصيلي"
                ' The font settings cover every row of the sheet, so data and label rows are bold
                ' as well as the header.
                xlwb.cells.EntireRow.Font.Name = "Arial"
                xlwb.cells.EntireRow.Font.size = 13
                xlwb.cells.EntireRow.Font.Bold = True

                xlwb.Range("B1", "C1").EntireColumn.AutoFit()
                xlwb.Range("D1").ColumnWidth = 15
                xlwb.Range("E1").ColumnWidth = 15
                xlwb.Range("F1").ColumnWidth = 15
                xlwb.Range("G1").ColumnWidth = 15
                xlwb.Range("h1").ColumnWidth = 15
                xlwb.Range("i1").ColumnWidth = 15

                ' Shading and centering cover A1:I1, exactly the nine header cells written above.
                xlwb.Range("A1", "i1").Interior.ColorIndex = 15
                xlwb.Range("A1", "i1").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter

            ElseIf RadioButton5.Checked = True Then

                lap_datagridveiw2()
                Dim name52, name53, name57, name58, name59, name60 As String
                Dim xlapp, xlwb As Object
                Dim i, x As Integer
                Dim RowNumber As Integer

                xlapp = CreateObject("Excel.Application")
                xlapp.visible = True
                xlapp.workbooks.add
                xlwb = xlapp.sheets.item(1)
                xlapp.SheetsInNewWorkbook = 1

                Dim brf52, brf53, brf57, brf58, brf59, brf60 As String

                ' Header indexes 1-6 pair with the named cells Column36, Column37 and
                ' Column31-Column34 read in the loop. Column 0 of DataGridView2 is not exported.
                brf52 = DataGridView2.Columns(1).HeaderText
                brf53 = DataGridView2.Columns(2).HeaderText
                brf57 = DataGridView2.Columns(3).HeaderText
                brf58 = DataGridView2.Columns(4).HeaderText
                brf59 = DataGridView2.Columns(5).HeaderText
                brf60 = DataGridView2.Columns(6).HeaderText

                xlwb.cells(1, 1).value = "سطر"
                xlwb.cells(1, 2).value = brf52
                xlwb.cells(1, 3).value = brf53
                ' RadioButton6 writes all four value columns into D-G, while RadioButton7 writes
                ' only the last two into D-E. With neither checked, only columns A-C get values.
                ' The same test repeats per row and in formatting so that headers, data and widths
                ' stay aligned.
                If RadioButton6.Checked = True Then
                    xlwb.cells(1, 4).value = brf57
                    xlwb.cells(1, 5).value = brf58
                    xlwb.cells(1, 6).value = brf59
                    xlwb.cells(1, 7).value = brf60
                ElseIf RadioButton7.Checked Then
                    xlwb.cells(1, 4).value = brf59
                    xlwb.cells(1, 5).value = brf60
                End If

                For i = 0 To cr11
                    name52 = DataGridView2.Rows(i).Cells("Column36").Value
                    name53 = DataGridView2.Rows(i).Cells("Column37").Value
                    name57 = DataGridView2.Rows(i).Cells("Column31").Value
                    name58 = DataGridView2.Rows(i).Cells("Column32").Value
                    name59 = DataGridView2.Rows(i).Cells("Column33").Value
                    name60 = DataGridView2.Rows(i).Cells("Column34").Value

                    x = i + 1
                    xlwb.cells(i + 2, 1).value = x
                    xlwb.cells(i + 2, 2).value = name52
                    xlwb.cells(i + 2, 3).value = name53
                    If RadioButton6.Checked = True Then
                        xlwb.cells(i + 2, 4).value = name57
                        xlwb.cells(i + 2, 5).value = name58
                        xlwb.cells(i + 2, 6).value = name59
                        xlwb.cells(i + 2, 7).value = name60
                    ElseIf RadioButton7.Checked Then
                        xlwb.cells(i + 2, 4).value = name59
                        xlwb.cells(i + 2, 5).value = name60
                    End If
                    RowNumber = x

                Next
                ' The label pairs go in columns D-E here, one column right of the detailed export,
                ' with the same row offsets after the last data row.
                xlwb.cells(RowNumber + 2, 4).value = Label25.Text
                xlwb.cells(RowNumber + 2, 5).value = Label21.Text

                xlwb.cells(RowNumber + 3, 4).value = Label27.Text
                xlwb.cells(RowNumber + 3, 5).value = Label23.Text

                xlwb.cells(RowNumber + 4, 4).value = Label10.Text
                xlwb.cells(RowNumber + 4, 5).value = Label7.Text

                xlwb.Name = "مستخلص مركز كلفة"
                xlwb.cells.EntireRow.Font.Name = "Arial"
                xlwb.cells.EntireRow.Font.size = 13
                xlwb.cells.EntireRow.Font.Bold = True

                xlwb.Range("B1", "C1").EntireColumn.AutoFit()
                ' Widths, shading and centering match the header span chosen above: A-G for
                ' RadioButton6, A-E for RadioButton7.
                If RadioButton6.Checked = True Then
                    xlwb.Range("D1").ColumnWidth = 15
                    xlwb.Range("E1").ColumnWidth = 15
                    xlwb.Range("F1").ColumnWidth = 15
                    xlwb.Range("G1").ColumnWidth = 15
                    xlwb.Range("A1", "G1").Interior.ColorIndex = 15
                    xlwb.Range("A1", "G1").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
                ElseIf RadioButton7.Checked Then

                    xlwb.Range("D1").ColumnWidth = 15
                    xlwb.Range("E1").ColumnWidth = 15
                    xlwb.Range("A1", "E1").Interior.ColorIndex = 15
                    xlwb.Range("A1", "E1").HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter

                End If

            End If

        Catch ex As Exception

            ' Excel stays open with whatever cells were written before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5522")
        End Try
    End Sub
End Class
