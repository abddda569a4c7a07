Partial Class Form184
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

    Private mnuColoring As New MenuColoring
    Private data_set5 As New System.Data.DataSet
    Private data_set4 As New System.Data.DataSet
    Private data_set3 As New System.Data.DataSet
    Private data_set2 As New System.Data.DataSet
    Private data_set1 As New System.Data.DataSet
    Dim cli102 As Integer = 1
    Dim cli4 As Integer = 1
    Dim cli11 As Integer = 1
    Dim cli18 As Integer = 1
    Dim cli25 As Integer = 1
    Dim cli32 As Integer = 1
    Dim cli60 As Integer = 1
    Dim cli39 As Integer = 1
    Dim cli46 As Integer = 1
    Dim cli53 As Integer = 1
End Class
