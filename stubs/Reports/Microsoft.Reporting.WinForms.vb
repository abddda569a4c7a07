' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms: ReportViewer, LocalReport, ReportDataSource).
' The report layout (.rdlc) is not rebuilt: the viewer keeps the report path or name it is given and shows the
' rows of each data source handed to it, one grid page a data source.
Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly rows As New ReportRows
        Private renderPending As Boolean

        Public Event RenderingComplete(ByVal sender As Object, ByVal e As RenderingCompleteEventArgs)

        Public Sub New()
            Controls.Add(rows)
        End Sub

        Public ReadOnly Property LocalReport As New LocalReport

        Public ReadOnly Property ServerReport As New ServerReport

        ''' <summary>
        ''' Shows the rows of the local report's data sources. RenderingComplete follows once the
        ''' viewer is on screen, as the report's rendering does.
        ''' </summary>
        Public Sub RefreshReport()
            rows.TabPages.Clear()
            For Each dataSource As ReportDataSource In LocalReport.DataSources
                rows.Add(dataSource.Name, dataSource.Value)
            Next
            If IsHandleCreated Then
                BeginInvoke(New MethodInvoker(AddressOf OnRenderingComplete))
            Else
                renderPending = True
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If renderPending Then
                renderPending = False
                BeginInvoke(New MethodInvoker(AddressOf OnRenderingComplete))
            End If
        End Sub

        Private Sub OnRenderingComplete()
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
        End Sub

        ''' <summary>
        ''' Asks for a printer and prints the shown rows on it.
        ''' </summary>
        Public Function PrintDialog() As DialogResult
            Dim reportName As String = LocalReport.ReportPath
            If reportName = "" Then reportName = LocalReport.ReportEmbeddedResource
            Return rows.PrintDialog(reportName)
        End Function
    End Class

    Public Class LocalReport
        Public Property ReportPath As String = ""
        Public Property ReportEmbeddedResource As String = ""
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New System.Collections.ObjectModel.Collection(Of ReportDataSource)
    End Class

    Public Class ServerReport
        Public Property BearerToken As String
    End Class

    ''' <summary>
    ''' One named data source of a report: a BindingSource, DataTable or list of rows.
    ''' </summary>
    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
    End Class

End Namespace
