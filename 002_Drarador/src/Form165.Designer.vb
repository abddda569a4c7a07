Partial Class Form165
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Private mnuColoring As New MenuColoring()
    Private data_set5 As New DataSet()
    Private data_set4 As New DataSet()
    Private data_set3 As New DataSet()
    Private data_set2 As New DataSet()
    Private data_set1 As New DataSet()
    Public d_row1 As Integer = -1

End Class
