' Sets up construction and disposal for this form and declares the form-level state that its other
' partial parts share: a serial port object, a menu-coloring helper, many empty DataSets, a
' ListView with a spare ListViewItem, a DateTimePicker, and integer and string fields with their
' starting values. The constructor builds the controls and reports any failure in a message box
' instead of throwing. Dispose frees the component container before the base form cleans up.
Imports DevComponents.DotNetBar.Controls
Imports DesktopSerialIO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports ZXing

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Try
            InitializeComponent()
        Catch ex As Exception
            ' The exception is swallowed after the message, so construction still completes and
            ' the form may exist with only some controls created.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4723")
        End Try
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on the disposing path, and the Nothing check keeps Dispose
        ' from failing when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last, so the container is released before the form's own resources.
        MyBase.Dispose(disposing)
    End Sub

    'bill
    Private sp As SerialIO.SerialPort = New DesktopSerialIO.SerialIO.SerialPort
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each DataSet starts empty and lives as long as the form, so anything loaded into one stays
    ''' until it is cleared or replaced.
    ''' </summary>
    Dim data_set47 As New DataSet
    Dim data_set46 As New DataSet
    Dim data_set45 As New DataSet
    Dim data_set43 As New DataSet
    Dim data_set41 As New DataSet
    Dim data_set39 As New DataSet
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
    Dim data_set25 As New DataSet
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
    Dim data_set5 As New DataSet
    Dim data_set2 As New DataSet
    Dim Item As New ListViewItem
    Dim xb As Integer = 0
    Dim yb As Integer = 0
    Dim th As Integer = 1
    Dim dis As Decimal = 0
    Dim doi_67 As Integer = 0
    Dim xb6 As Integer = 0
    Dim yb6 As Integer = 0
    Dim th6 As Integer = 1
    Dim logooo As Integer = 0
    Dim kind_bt1 As Integer = 1
    Dim cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0
    Dim drd As Integer = 0
    Dim btm As Integer = 2
    Dim save11 As Integer = 0
    Dim dkyf As Integer = 0
    ''' <summary>
    ''' These Arabic text values are kept in fields so other members of the class can reuse them.
    ''' </summary>
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "مبيعات"
    Dim det3 As New DateTimePicker
    Dim doa As Integer = 1
    Dim drdr As Integer = 0
    Dim now_number_bill67 As Integer = 0
    Dim print_i As Integer = 0
    Dim ListbX As New ListView

    Dim msg1_67 As Integer = 1
    Dim pross01 As Integer = 1
    Dim color1 As String = "16777215"
    Dim color2 As String = "16777215"
    Dim ff_lode As Integer = 1
    Dim decValue As Integer = 0

    Dim Form_Load67 As Integer = 1

End Class
