' Declares the form's working state as fields (many DataSets, integer counters, string flags and a
' date picker), which get their initial values when an instance is created, before the constructor
' builds the designer layout; disposal then releases the designer components.
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    Dim mnuColoring1 As New MenuColoring1
    ''' <summary>
    ''' With As New, each name in a list gets its own separate DataSet instance rather than one
    ''' shared object.
    ''' </summary>
    Dim data_set37, data_set23, data_set101, data_set100, data_set89 As New DataSet
    Dim kkshow As Integer = 50
    Dim dis As Decimal = 0.0
    Dim doa As Integer = 1
    Dim diskin As Integer = 1
    Dim data_set36, data_set35, data_set34, data_set33, data_set31, data_set32, _
    data_set30, data_set22, data_set21, data_set20, data_set19, data_set18, data_set17, _
    data_set16, data_set15, data_set14, data_set13, data_set12, data_set11, data_set10, _
    data_set9, data_set8, data_set7, data_set6, data_set5, data_set4, data_set3, data_set, _
    data_set24, data_set2, data_set1 As New DataSet
    Dim yy As Integer = -1
    Dim cr11 As Integer = -1
    Dim nat As String = "chek"
    Dim nat1 As String = "yes"
    Dim fouc As String = "no"
    Dim add As String = "no"
    Dim tajahl As Integer = 0
    Dim redo As Integer = 1
    Dim doww As Integer = 0
    Dim add_fa As Integer = 1
    Dim aout As Int16 = 0
    Public cli As Integer = 0
    Dim mtw As Integer = 0
    Dim basee As Integer = 0
    Dim drd As Integer = 0
    Dim btm As Integer = 2
    Dim save11 As Integer = 0
    Dim dkyf As Integer = 0
    Dim snnb2 As String = "فاتورة"
    Dim snnb3 As String = "ادخال"
    Dim det3 As New DateTimePicker
    Dim ttr As Integer = 0
    Dim add_fa11 As Integer = 0
    Dim tgbn As Integer = -1
    Dim Form_Load177 As Integer = 0
    ''' <summary>
    ''' CInt converts the text "1" to the integer 1 when the form is constructed.
    ''' </summary>
    Dim serch1 As Integer = CInt("1")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container may be Nothing when the designer added no components, so it
            ' is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
