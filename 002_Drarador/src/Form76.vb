' Fills three typed datasets through their table adapters, binds them to a local report and then
' opens the print dialog once the report has rendered. On load, the form calls Process1_Exited
' directly, so the same loading runs on form load and again whenever Process1 exits. Two of the
' queries are filtered by the shared value tarkhname. The report file is taken from pp1 joined
' with lode_rep. Loading errors are shown in a message box, while printing errors are ignored.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Public Class Form76
    Inherits System.Windows.Forms.Form

    Dim conn As SqlConnection
    Dim dataAdapter As SqlDataAdapter
    Dim dataAdapter1 As SqlDataAdapter
    Dim ds As DataSet
    Dim ds1 As DataSet
    Dim cmd As SqlCommand
    Dim data_base_name As String
    Dim server_name As String
    Dim kk1 As Integer
#Region "Report232 "
    Public Property ConsumeContainerWhiteSpace As Boolean
    Private Sub Form76_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set before the report is loaded so that external image references in the report
        ' definition can render.
        ReportViewer1.LocalReport.EnableExternalImages = True
        Process1_Exited(sender, e)
    End Sub
    Private Sub ReportViewer1_Load(sender As Object, e As EventArgs) Handles ReportViewer1.Load
    End Sub
    ''' <summary>
    ''' Raised after each render, including the one started by RefreshReport, so every refresh opens
    ''' the print dialog.
    ''' </summary>
    Private Sub ReportViewer1_RenderingComplete(sender As Object, e As RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
        Try
            '-----------------------------------------------------------------------------------------------
            ReportViewer1.PrintDialog()
            '-----------------------------------------------------------------
        Catch ex As Exception

        End Try

    End Sub

#End Region
    Private Sub Connection()
        '_________________TEST The connection String 
        conn = New SqlConnection(CSUD)
    End Sub

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            '_________________TEST The connection String  
            '-----------------------------------------------------------
            Me.caltevikTableAdapter.Connection = New System.Data.SqlClient.SqlConnection(Drarador.Module1.CSUD)
            Me.hamzaphpTableAdapter.Connection = New System.Data.SqlClient.SqlConnection(Drarador.Module1.CSUD)
            Me.Drarador_phqrTableAdapter.Connection = New System.Data.SqlClient.SqlConnection(Drarador.Module1.CSUD)

            ' Clearing the parameters before adding one keeps exactly one @tarkhname, and
            ' appending "" turns Nothing into an empty string.
            Me.caltevikTableAdapter.SelectCommand(0).CommandText = "SELECT * FROM caltevik where hamza40 = @tarkhname order by serial "
            Me.caltevikTableAdapter.SelectCommand(0).Parameters.Clear()
            Me.caltevikTableAdapter.SelectCommand(0).Parameters.AddWithValue("@tarkhname", tarkhname & "")
            Me.Drarador_phqrTableAdapter.SelectCommand(0).CommandText = "SELECT * FROM drarador_phqr where taa03 = @tarkhname order by serial"
            Me.Drarador_phqrTableAdapter.SelectCommand(0).Parameters.Clear()
            Me.Drarador_phqrTableAdapter.SelectCommand(0).Parameters.AddWithValue("@tarkhname", tarkhname & "")
            '--------------------------’—« »“ÂÊ—
            Me.caltevikTableAdapter.Fill(Me.dspp.caltevik)
            ' The command text for hamzaphp is not replaced here, so it fills with the query the
            ' adapter already carries.
            Me.hamzaphpTableAdapter.Fill(Me.dsph.hamzaphp)
            Me.Drarador_phqrTableAdapter.Fill(Me.Dsqr.drarador_phqr)

            Call Connection()

            ReportViewer1.LocalReport.ReportPath = Drarador.Module1.pp1 & lode_rep

            ' These names must match the dataset names declared in the report definition.
            Dim dataSource1 As ReportDataSource = New ReportDataSource("dspp", Me.caltevikBindingSource)
            Dim dataSource2 As ReportDataSource = New ReportDataSource("dsph", Me.hamzaphpBindingSource)
            Dim dataSource3 As ReportDataSource = New ReportDataSource("dsqr", Me.drarador_phqrBindingSource)
            ReportViewer1.LocalReport.DataSources.Add(dataSource1)
            ReportViewer1.LocalReport.DataSources.Add(dataSource2)
            ReportViewer1.LocalReport.DataSources.Add(dataSource3)
            ReportViewer1.Dock = DockStyle.Fill
            ReportViewer1.RefreshReport()


        Catch ex As Exception
            ' Any failure stops before RefreshReport, so nothing is rendered or printed.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
