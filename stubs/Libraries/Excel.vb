' Stands in for Excel (the host program that CreateObject("Excel.Application") starts through COM) and the
' Microsoft.Office.Interop.Excel names the code uses. Mono's CreateObject makes the class whose ProgId fits, from the
' program's folder, so the calls stay as they are. A plain stand-in: the sheet is a grid in a window that shows once
' Visible is set; cell values and the sheet's name are shown, the formatting calls are taken and kept.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlCenter = -4108
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application

        Friend ReadOnly Window As New Form With {.Text = "Excel", .Width = 800, .Height = 500}

        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public ReadOnly Property Sheets As New Sheets
        Public Property SheetsInNewWorkbook As Integer = 1

        Public Property Visible As Boolean
            Get
                Return Window.Visible
            End Get
            Set(value As Boolean)
                Window.Visible = value
            End Set
        End Property

    End Class

    Public Class Workbooks

        Private ReadOnly application As Application

        Friend Sub New(application As Application)
            Me.application = application
        End Sub

        ''' <summary>A new workbook: its sheet takes the window.</summary>
        Public Sub Add()
            Dim sheet As New Worksheet
            application.Window.Controls.Clear()
            application.Window.Controls.Add(sheet.Grid)
            application.Sheets.List.Add(sheet)
        End Sub

    End Class

    Public Class Sheets

        Friend ReadOnly List As New List(Of Worksheet)

        ''' <summary>Numbered from 1, as in Excel.</summary>
        Default Public ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return List(index - 1)
            End Get
        End Property

    End Class

    Public Class Worksheet

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}

        Public Property Name As String
            Get
                Return Grid.Name
            End Get
            Set(value As String)
                Grid.Name = value
                If Grid.FindForm() IsNot Nothing Then Grid.FindForm().Text = value
            End Set
        End Property

        ''' <summary>Cells(row, column) is one cell; Cells with no numbers is every cell.</summary>
        Public ReadOnly Property Cells(Optional row As Integer = 0, Optional column As Integer = 0) As Range
            Get
                Return New Range(Me, row, column, row, column)
            End Get
        End Property

        ''' <summary>Range("B1") or Range("A1", "I1").</summary>
        Public ReadOnly Property Range(cell1 As String, Optional cell2 As String = Nothing) As Range
            Get
                Dim first As Point = Address(cell1)
                Dim last As Point = Address(If(cell2, cell1))
                Return New Range(Me, first.Y, first.X, last.Y, last.X)
            End Get
        End Property

        ''' <summary>"B12" gives column 2, row 12.</summary>
        Private Shared Function Address(cell As String) As Point
            Dim column As Integer = 0
            Dim i As Integer = 0
            Do While i < cell.Length AndAlso Char.IsLetter(cell(i))
                column = column * 26 + (AscW(Char.ToUpper(cell(i))) - AscW("A"c) + 1)
                i += 1
            Loop
            Return New Point(column, CInt(Val(cell.Substring(i))))
        End Function

        Friend Sub SetValue(row As Integer, column As Integer, value As Object)
            Do While Grid.ColumnCount < column
                Grid.Columns.Add("", ColumnName(Grid.ColumnCount + 1))
            Loop
            Do While Grid.RowCount < row
                Grid.Rows.Add()
            Loop
            Grid.Rows(row - 1).HeaderCell.Value = CStr(row)
            Grid(column - 1, row - 1).Value = value
        End Sub

        Friend Function GetValue(row As Integer, column As Integer) As Object
            If row > Grid.RowCount OrElse column > Grid.ColumnCount Then Return Nothing
            Return Grid(column - 1, row - 1).Value
        End Function

        Private Shared Function ColumnName(column As Integer) As String
            Dim name As String = ""
            Do While column > 0
                name = ChrW(AscW("A"c) + (column - 1) Mod 26) & name
                column = (column - 1) \ 26
            Loop
            Return name
        End Function

    End Class

    ''' <summary>A block of cells from (Row1, Column1) to (Row2, Column2); 0 stands for every row or every column.</summary>
    Public Class Range

        Private ReadOnly sheet As Worksheet
        Private ReadOnly row1, column1, row2, column2 As Integer

        Friend Sub New(sheet As Worksheet, row1 As Integer, column1 As Integer, row2 As Integer, column2 As Integer)
            Me.sheet = sheet
            Me.row1 = row1
            Me.column1 = column1
            Me.row2 = row2
            Me.column2 = column2
        End Sub

        ''' <summary>The value of the block's first cell.</summary>
        Public Property Value As Object
            Get
                Return sheet.GetValue(row1, column1)
            End Get
            Set(value As Object)
                sheet.SetValue(row1, column1, value)
            End Set
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(sheet, row1, 0, row2, 0)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(sheet, 0, column1, 0, column2)
            End Get
        End Property

        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public Property ColumnWidth As Double
        Public Property HorizontalAlignment As Object
        Public Property NumberFormat As Object

        Public Sub AutoFit()
        End Sub

    End Class

    Public Class Font
        Public Property Name As Object
        Public Property Size As Object
        Public Property Bold As Object
    End Class

    Public Class Interior
        Public Property ColorIndex As Object
    End Class

End Namespace
