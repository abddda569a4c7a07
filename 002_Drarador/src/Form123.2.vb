' Declares the form's per-instance state (empty DataSet containers, counters, a numeric format
' pattern and a public ListViewItem) and manages its lifetime: the constructor builds the designer
' controls, and Dispose releases the designer component container before the base form cleans up.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.AdvTree
Imports System.Data.SqlClient
Imports System
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Data
Imports DevComponents.Editors
Imports DevComponents.Editors.ComboItem
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports JbsaPrintDataGridView

Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    Private mnuColoring As New MenuColoring

    ''' <summary>
    ''' Every DataSet is created empty along with the form, so each form instance starts with its
    ''' own separate containers.
    ''' </summary>
    Dim data_set14 As New DataSet
    Dim data_set33 As New DataSet
    Dim data_set As DataSet = New DataSet()
    Dim data_set1 As DataSet = New DataSet()
    Dim data_set2 As DataSet = New DataSet()
    Dim data_set4 As DataSet = New DataSet()
    Dim data_set5 As DataSet = New DataSet()
    Dim data_set6 As DataSet = New DataSet()
    Dim data_set7 As DataSet = New DataSet()
    Dim data_set8 As DataSet = New DataSet()
    Dim data_set9 As DataSet = New DataSet()
    Dim data_set10 As DataSet = New DataSet()
    Dim data_set11 As DataSet = New DataSet()
    Dim data_set12 As DataSet = New DataSet()
    Dim data_set13 As DataSet = New DataSet()
    Dim data_set15 As DataSet = New DataSet()
    Dim data_set16 As DataSet = New DataSet()
    Dim data_set17 As DataSet = New DataSet()
    Dim data_set18 As DataSet = New DataSet

    Dim selected_mat As String = ""

    Dim useid As Integer = 0
    Dim new_id1 As String = ""
    Dim nb As Boolean = False
    ''' <summary>
    ''' Custom .NET numeric format with group separators and at most two decimals, so 1234.5 renders
    ''' as "1,234.5".
    ''' </summary>
    Dim count1 As String = "##,###.##"
    Dim dr_h As Integer = 0
    Dim ch As Integer = 0

    Dim doo As Integer = 1
    Dim f_doo As Integer = 1
    Dim ce_ent As Integer = 1
    Dim nfff As Integer = 0, nfff1 As Integer = 0
    Public Item As New ListViewItem

    ''' <summary>
    ''' Controls exist only after InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only explicit disposal releases components; a finalizer call (disposing False)
            ' leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes sure the base cleanup still runs even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
End Class
