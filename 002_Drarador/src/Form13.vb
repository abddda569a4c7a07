' Partial form class that declares the per-instance state its other members share: a set of
' DataSet objects, a MenuColoring instance, and string and integer fields. Its constructor builds
' the designer controls, and its Dispose releases designer-held components before the base form's
' resources.
Imports System
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each DataSet is created empty when the form is constructed, so later code can fill it
    ''' without first checking for Nothing.
    ''' </summary>
    Dim data_set14 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set33 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set As System.Data.DataSet = New System.Data.DataSet
    Dim data_set1 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set2 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set4 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set5 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set6 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set7 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set8 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set9 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set10 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set11 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set12 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set13 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set15 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set16 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set17 As System.Data.DataSet = New System.Data.DataSet
    Dim data_set18 As System.Data.DataSet = New System.Data.DataSet

    Dim mnuColoring As New MenuColoring
    Dim doo As Integer = 1
    Dim nb As Boolean = False
    ''' <summary>
    ''' These strings start as Nothing and the integers below start at 0 until code assigns them.
    ''' </summary>
    Dim frk, frk1, frke, dname, old_name, old_nu, old_mg, old_frk As String
    Dim llev, llev1, lleve, nh, ham, NFI As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is Nothing when the designer registered no components, so
            ' this guard prevents a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base form release its handle and controls even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
