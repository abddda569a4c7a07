' Stand-in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer (the report viewer control).
' It shows the rows of each table of the report handed to it, one grid page a table.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly rows As New ReportRows
        Private source As Object

        Public Sub New()
            Controls.Add(rows)
        End Sub

        Public Property ActiveViewIndex As Integer

        ''' <summary>
        ''' The report to show. Setting it reads the rows of every table of the report with the logon
        ''' applied to that table.
        ''' </summary>
        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                rows.TabPages.Clear()
                Dim report As ReportDocument = TryCast(value, ReportDocument)
                If report IsNot Nothing Then
                    For Each reportTable As Table In report.Database.Tables
                        rows.Add(reportTable.Name, reportTable.ReadRows())
                    Next
                End If
            End Set
        End Property

        ''' <summary>
        ''' 1 is page width, 2 whole page, other values a percentage. The grids fill the width at 1.
        ''' </summary>
        Public Sub Zoom(ByVal level As Integer)
            rows.FillWidth = (level = 1)
        End Sub
    End Class

End Namespace
