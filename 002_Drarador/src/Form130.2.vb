' Declares the per-instance state of Form130, a Windows Forms form: a set of empty DataSet
' containers, integer and string flags with their starting values, and a standalone date picker,
' plus the constructor and Dispose override. Field initializers run when a form is constructed,
' before InitializeComponent builds the designer controls. Dispose releases the designer component
' container before the base form cleans up.
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Design
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Windows.Forms

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each of these fields gets its own new, empty DataSet per form instance, so nothing is shared
    ''' between two open copies of this form.
    ''' </summary>
    Dim data_set37 As New DataSet
    Dim data_set23 As New DataSet
    Dim data_set101 As New DataSet
    Dim data_set100 As New DataSet
    Dim data_set89 As New DataSet
    Dim data_set36 As New DataSet
    Dim data_set35 As New DataSet
    Dim data_set34 As New DataSet
    Dim data_set33 As New DataSet
    Dim data_set31 As New DataSet
    Dim data_set32 As New DataSet
    Dim data_set30 As New DataSet
    Dim data_set22 As New DataSet
    Dim data_set21 As New DataSet
    Dim data_set20 As New DataSet
    Dim data_set19 As New DataSet
    Dim data_set18 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set16 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set13 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set9 As New DataSet
    Dim data_set8 As New DataSet
    Dim data_set7 As New DataSet
    Dim data_set6 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet

    ''' <summary>
    ''' tgbn, yy, cr11 and cr13 start at -1, unlike the other integer counters here, which start at
    ''' 0, 1, 2 or 50.
    ''' </summary>
    Dim tgbn As Integer = -1
    Dim ado As Integer = 0

    Dim data_set24 As New DataSet
    Dim ch1 As Integer = 0

    Dim gr As Integer = 0
    Dim amok As Integer = 0
    Dim amok1 As Integer = 0
    Dim rtty As Integer = 0
    Dim rtty8 As Integer = 0
    Dim rtty9 As Integer = 0
    Dim dao As Integer = 0
    Dim rw As Integer = 0
    Dim rw111 As Integer = 0
    Dim kkshow As Integer = 50
    Dim dis As Decimal = 0
    Dim hoo1 As Integer = 0
    Dim doa As Integer = 1
    Dim diskin As Integer = 1

    Dim xx As Integer = 0
    Dim lin As Integer = 0
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1
    Dim cr13 As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"
    Dim tajahl As Integer = 0
    Dim redo As Integer = 1
    Dim doww As Integer = 0
    Dim add_fa As Integer = 1
    ''' <summary>
    ''' aout is an Int16, so it only holds values from -32768 to 32767.
    ''' </summary>
    Dim aout As Int16 = 0

    ''' <summary>
    ''' cli is the only Public field here, so other code can read and set it directly.
    ''' </summary>
    Public cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0
    Dim btm As Integer = 2
    Dim save11 As Integer = 0
    Dim dkyf As Integer = 0

    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    ''' <summary>
    ''' The DateTimePicker is created with the form, so its Value starts at the moment of
    ''' construction.
    ''' </summary>
    Dim det3 As New DateTimePicker
    Dim stkind3 As String = "a"
    Dim new_billl As Integer = 0
    Dim doo_info1 As Integer = 1

    ''' <summary>
    ''' In VB the field initializers above run before this body, so every DataSet exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Components are only released on an explicit Dispose call (disposing is True) and
            ' only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
