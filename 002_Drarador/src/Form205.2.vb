' Sets up the form's per-instance state, six empty DataSets and two integer fields, then builds
' its controls in the constructor and releases the designer's components on disposal.
Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mnuColoring As MenuColoring = New MenuColoring()

    ''' <summary>
    ''' Field initializers run before the constructor body, so all six DataSets exist before
    ''' InitializeComponent runs.
    ''' </summary>
    Private data_set6 As System.Data.DataSet = New System.Data.DataSet()
    Private data_set5 As System.Data.DataSet = New System.Data.DataSet()
    Private data_set4 As System.Data.DataSet = New System.Data.DataSet()
    Private data_set3 As System.Data.DataSet = New System.Data.DataSet()
    Private data_set2 As System.Data.DataSet = New System.Data.DataSet()
    Private data_set1 As System.Data.DataSet = New System.Data.DataSet()

    Private qbrow As Integer = 1
    Private qbrow1 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still cleans up even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
