' Defines a Windows Forms form whose constructor builds its controls and whose Dispose releases
' the designer component container before the base form. It also exposes twelve DataSet instances
' with no tables yet, five public integers, and private integer and decimal fields with fixed
' starting values.
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		' Field initializers, including the MenuColoring3 and DataSet instances, run right after
		' this base call and before InitializeComponent, so they already exist while the controls
		' are built.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the component container
        ' throws.
        Try
            ' When Disposing is False, the call comes from finalization, so managed components are
            ' left alone and only the base cleanup runs.
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mnuColoring3 As New MenuColoring3
#End Region

    Public data_set89 As New System.Data.DataSet
    Public data_set86 As New System.Data.DataSet
    Public data_set46 As New System.Data.DataSet
    Public data_set45 As New System.Data.DataSet
    Public data_set35 As New System.Data.DataSet
    Public data_set34 As New System.Data.DataSet
    Public data_set22 As New System.Data.DataSet
    Public data_set20 As New System.Data.DataSet
    Public data_set19 As New System.Data.DataSet
    Public data_set18 As New System.Data.DataSet
    Public data_set15 As New System.Data.DataSet
    Public data_set11 As New System.Data.DataSet
    ''' <summary>
    ''' Starts at -1, while the other public integers start at 0 or 1.
    ''' </summary>
    Public cr11 As Integer = -1
    Public prossss1 As Integer = 0
    Public cli As Integer = 0
    Public add_fa As Integer = 1
    Public basee As Integer = 0

    Dim tajahl As Integer = 0
    Dim drd As Integer = 0
    Dim unt_us As Integer = "1"
    Dim dooooo As Integer = 1
    Dim ch1 As Integer = 0
    Dim gr As Integer = 0
    Dim amok As Integer = 0
    Dim amok1 As Integer = 0
    Dim rtty As Integer = 0
    Dim rtty8 As Integer = 0
    Dim rtty9 As Integer = 0
    Dim ado As Integer = 0
    Dim dao As Integer = 0
    Dim rw As Integer = 0
    Dim btm As Integer = 2
    Dim rw111 As Integer = 0
    Dim kkshow As Integer = 50
    Dim dis As Decimal = 0.0
    Dim doa As Integer = 1
    Dim hoo1 As Integer = 0
    Dim diskin As Integer = 1
    Dim now_number_bill115 As Integer = 0
    Dim up_alll As Integer = 1
    Dim dkyf As Integer = 0
    Dim Form_Load241 As Integer = 0
    Dim serch1 As Integer = "1"

End Class
