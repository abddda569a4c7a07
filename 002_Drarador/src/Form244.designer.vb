Partial Class Form244
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As MenuColoring = New MenuColoring()
    Private data_set7 As DataSet = New DataSet()
    Private data_set6 As DataSet = New DataSet()
    Private data_set5 As DataSet = New DataSet()
    Private data_set4 As DataSet = New DataSet()
    Private data_set3 As DataSet = New DataSet()
    Private data_set2 As DataSet = New DataSet()
    Private data_set1 As DataSet = New DataSet()
End Class
