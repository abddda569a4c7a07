' Declares the form's shared state and its lifetime handling: a menu coloring helper, a batch of
' empty DataSets and integer counters created along with each form, a constructor that builds the
' designer's controls, and a Dispose override that releases designer components.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    Private mnuColoring As New MenuColoring

    'Required by the Windows Form Designer

    Dim data_set35 As New DataSet
    Dim data_set19 As New DataSet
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
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set18 As New DataSet

    Dim data_set66 As New DataSet
    Dim drd As Integer = 0
    Dim tadel_o As Integer = 0
    Dim dao As Integer = 0
    Dim doa As Integer = 1
    Dim now_number_bill66 As Integer = 0

    ''' <summary>
    ''' The string "1" is turned into the integer 1 when the form is created, which works only while
    ''' implicit conversion is allowed.
    ''' </summary>
    Dim serch1 As Integer = "1"

    Dim Form_Load66 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container may be Nothing, and disposing is False on the finalizer path,
        ' when managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path so the base Form always frees its handle and controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
