' Partial Windows Form class whose shown part holds per-instance state fields, a constructor that
' only calls InitializeComponent, and a Dispose override that releases the components container
' before handing off to the base form's disposal.
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' With As New on a multi-name Dim, Visual Basic creates a separate, empty DataSet for each of
    ''' these seven names, so none of them share an instance.
    ''' </summary>
    Dim data_set16, data_set, data_set4, data_set5, data_set2, data_set12, data_set15 As New DataSet
    Dim data_set10 As New DataSet
    Dim nb As Boolean = False
    Dim cch As Integer = 0, ch As Integer = 0, cr100 As Integer = 0, useid As Integer = 0
    Dim p_acc As Integer = 0, new_id1 As String = ""
    Dim f_lod_113 As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs even if disposing the components
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and only if
            ' it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
