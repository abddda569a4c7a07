' Part of a Windows form that calls InitializeComponent on construction and keeps empty DataSets,
' counters and a public ListViewItem as per-instance state, releasing its component container on
' disposal.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Common

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

	''' <summary>
	''' Each New here runs once per form instance, so every field starts as its own empty object.
	''' </summary>
	Dim mnuColoring As New MenuColoring
	Dim data_set101 As New DataSet
	Dim data_set100 As New DataSet
    Dim data_set13 As New DataSet
	Dim data_set12 As New DataSet
    Dim data_set17 As New DataSet
	Dim data_set11 As New DataSet
	Dim data_set As New DataSet
	Dim data_set89 As New DataSet
	Dim data_set5 As New DataSet
	Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set20 As New DataSet

    Dim serch1 As Integer = 1
    Dim drd As Integer = 0
    Public Item As New ListViewItem()
    Public now_number_bill77 As Integer = 0
    Dim Form_Load77 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container may be Nothing, and it is released only on an explicit dispose, not
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
