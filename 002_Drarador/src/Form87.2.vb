' Declares the form's shared fields and pairs its constructor, which builds the designer controls,
' with a Dispose override that frees them.
Imports Microsoft.Win32
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' These DataSets are public, so other code can fill or read them directly; each starts empty
    ''' when the form is created.
    ''' </summary>
    Public data_set1 As New DataSet
    Public data_set2 As New DataSet
    Public data_set3 As New DataSet
    Public data_set4 As New DataSet
    Public data_set5 As New DataSet

    Private Item As New ListViewItem

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, this disposes the base form even if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
End Class
