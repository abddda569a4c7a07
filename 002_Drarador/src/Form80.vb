' Declares part of the Form80 Windows form: the constructor builds the designer controls, and
' Dispose releases the component container before the base form cleans up. It also holds DataSet
' fields, counters and working values, but no code shown here fills or reads them.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Management
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.Common
Imports ZXing.qrcode.internal
Imports DevComponents.Editors.DateTimeAdv
Imports System.Drawing.Printing
Imports System.Drawing


Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlConnectionStringBuilder
Imports System.ComponentModel

Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, so that the designer-created controls exist before any
    ''' other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if disposing the
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization, and only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring()

#Region "Loading data"


    ''' <summary>
    ''' Each DataSet is created along with the form and is public, so other code can fill or read it
    ''' without a null check.
    ''' </summary>
    Public data_set100 As New DataSet
    Public data_set89 As New DataSet
    Public data_set35 As New DataSet
    Public data_set22 As New DataSet
    Public data_set21 As New DataSet
    Public data_set20 As New DataSet
    Public data_set17 As New DataSet
    Public data_set13 As New DataSet

    Public data_set12 As New DataSet
    Public data_set11 As New DataSet
    Public data_set9 As New DataSet

    Public data_set4 As New DataSet
    Public data_set2 As New DataSet
    Public data_set1 As New DataSet
    Public data_set15 As New DataSet
#End Region


    Public now_number_bill80 As Integer = 0
    Private prossss1 As Integer = 0
    Dim glbo As Integer = 1
    Dim doa As Integer = 1

    Public Item As New ListViewItem

    Public up_inv_80 As Integer = 0
    Dim new_number As Integer
    Dim lastID As Integer
    Dim iss As Integer
    Dim gm_center As String
    Dim bd As Decimal
    Dim bc As Decimal


End Class
