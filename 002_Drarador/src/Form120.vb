' Holds the state of one Windows Forms window: a set of empty DataSet containers, integer and
' string flags with fixed starting values, a constructor that runs InitializeComponent, and a
' Dispose override. Every field is per instance, so two open copies of the form never share
' DataSets or flags.
Imports System.Management
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports AxSHDocVw
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports TabStrip = DevComponents.DotNetBar.TabStrip
Imports System.ComponentModel
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports ZXing
Imports ZXing.Common

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring

    ''' <summary>
    ''' Each DataSet is created empty along with the form and stays empty until other code fills it.
    ''' The numbering has gaps and is not in order, so look the fields up by name.
    ''' </summary>
    Private data_set101 As New System.Data.DataSet
    Private data_set100 As New System.Data.DataSet
    Private data_set89 As New System.Data.DataSet
    Private data_set36 As New System.Data.DataSet
    Private data_set35 As New System.Data.DataSet
    Private data_set34 As New System.Data.DataSet
    Private data_set33 As New System.Data.DataSet
    Private data_set31 As New System.Data.DataSet
    Private data_set32 As New System.Data.DataSet
    Private data_set30 As New System.Data.DataSet
    Private data_set24 As New System.Data.DataSet
    Private data_set23 As New System.Data.DataSet
    Private data_set22 As New System.Data.DataSet
    Private data_set21 As New System.Data.DataSet
    Private data_set20 As New System.Data.DataSet
    Private data_set19 As New System.Data.DataSet
    Private data_set18 As New System.Data.DataSet
    Private data_set17 As New System.Data.DataSet
    Private data_set16 As New System.Data.DataSet
    Private data_set15 As New System.Data.DataSet
    Private data_set14 As New System.Data.DataSet
    Private data_set13 As New System.Data.DataSet
    Private data_set12 As New System.Data.DataSet
    Private data_set11 As New System.Data.DataSet
    Private data_set10 As New System.Data.DataSet
    Private data_set9 As New System.Data.DataSet
    Private data_set8 As New System.Data.DataSet
    Private data_set7 As New System.Data.DataSet
    Private data_set6 As New System.Data.DataSet
    Private data_set4 As New System.Data.DataSet
    Private data_set3 As New System.Data.DataSet
    Private data_set As New System.Data.DataSet
    Private data_set2 As New System.Data.DataSet
    Private data_set69 As New System.Data.DataSet

    Dim dtdo As Int32 = 0
    Dim drte As Int32 = 0
    Dim msg1_120 As Int32 = 1
    Dim ListV2 As Int32 = 1
    Dim erorr120 As Integer = 0
    Dim decValue As Integer = 0
    Dim serch1 As Integer = "1"
    Dim Form_Load120 As Integer = 1
    ''' <summary>
    ''' Dim at class level is private, so the fields above stay inside the form, while these Public
    ''' ones can be read or set by any code holding the form.
    ''' </summary>
    Public used_1 As Integer = 0
    Public save_b As Integer = 1
    Public draft1 As Integer = 0
    Public draft2 As String = "draft"
    Public edit_work As Integer = 1
    Public dooff120 As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True,
            ' and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
