Partial Class Form128
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring
    '#######################################################################
    'Dataset objects

    Private data_set7 As New DataSet
    Private data_set6 As New DataSet
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    '#######################################################################
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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

End Class
