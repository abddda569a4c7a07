' Declares the state and lifetime code of the Form217 window: a MenuColoring instance, a
' DateTimePicker, a set of empty DataSet objects and many integer, decimal and string flags, all
' created with the form instance. The constructor runs the designer's InitializeComponent after
' these field initializers, and Dispose releases the designer component container before handing
' off to the base form.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Resources
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' Every DataSet is allocated when the form is constructed, so each starts empty rather than
    ''' Nothing.
    ''' </summary>
    Private data_set38 As New DataSet
    Private data_set37 As New DataSet
    Private data_set23 As New DataSet
    Private data_set101 As New DataSet
    Private data_set100 As New DataSet
    Private data_set89 As New DataSet
    Private data_set36 As New DataSet
    Private data_set35 As New DataSet
    Private data_set34 As New DataSet
    Private data_set33 As New DataSet
    Private data_set31 As New DataSet
    Private data_set32 As New DataSet
    Private data_set30 As New DataSet
    Private data_set22 As New DataSet
    Private data_set21 As New DataSet
    Private data_set20 As New DataSet
    Private data_set19 As New DataSet
    Private data_set18 As New DataSet
    Private data_set17 As New DataSet
    Private data_set16 As New DataSet
    Private data_set15 As New DataSet
    Private data_set14 As New DataSet
    Private data_set13 As New DataSet
    Private data_set12 As New DataSet
    Private data_set11 As New DataSet
    Private data_set10 As New DataSet
    Private data_set9 As New DataSet
    Private data_set8 As New DataSet
    Private data_set7 As New DataSet
    Private data_set6 As New DataSet
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set As New DataSet
    Private data_set24 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet

    ''' <summary>
    ''' The flags start at differing values: doo_217, doa, diskin, redo and add_fa at 1; yy, cr11
    ''' and tgbn at -1; kkshow at 50; the rest of the numeric ones at zero.
    ''' </summary>
    Dim doo_217 As Integer = 1, ch1 As Integer = 0, gr As Integer = 0, amok As Integer = 0, amok1 As Integer = 0, rtty As Integer = 0, rtty8 As Integer = 0, rtty9 As Integer = 0, ado As Integer = 0, dao As Integer = 0, rw As Integer = 0, rw111 As Integer = 0, kkshow As Integer = 50
    Dim dis As Decimal = 0.0, hoo1 As Integer = 0, doa As Integer = 1, diskin As Integer = 1
    Dim xx As Integer = 0, lin As Integer = 0, yy As Integer = -1, cr11 As Integer = -1
    Dim nat As String = "chek", nat1 As String = "yes", fouc As String = "no", add As String = "no"
    Dim tajahl As Integer = 0, redo As Integer = 1, doww As Integer = 0, add_fa As Integer = 1
    Dim aout As Short = 0
    Public cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0, drd As Integer = 0
    Dim btm As Integer = 2
    Dim save11 As Integer = 0, dkyf As Integer = 0
    Dim snnb2 As String = "فاتورة", snnb3 As String = "اخراج"
    Dim det3 As New DateTimePicker
    Dim ttr As Integer = 0, add_fa11 As Integer = 0, tgbn As Integer = -1
    ''' <summary>
    ''' serch1 is an Integer given the string "1", which Visual Basic converts to the number 1 when
    ''' the form is created.
    ''' </summary>
    Dim Form_Load217 As Integer = 0, serch1 As Integer = "1"

    ''' <summary>
    ''' The field initializers above run before this body, so all fields exist before
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
