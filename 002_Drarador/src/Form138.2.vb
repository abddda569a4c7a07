' Constructs the form, gives each instance its own DataSets and list-view item, and frees designer
' components when disposed.
Imports System.Data.SqlClient
Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With As New in a multi-name Dim, every listed name gets its own separate empty DataSet.
    ''' </summary>
    Dim data_set14, data_set33, data_set191 As New DataSet
    Dim data_set, data_set1, data_set2, data_set4, data_set5, data_set6 As New DataSet
    Dim data_set7, data_set8, data_set9, data_set10, data_set11, data_set12 As New DataSet
    Dim data_set13, data_set15, data_set16, data_set17, data_set18, data_set19 As New DataSet
    Dim mnuColoring As New MenuColoring
    Dim Item As New ListViewItem
    Dim first As Integer = 1
    Dim i_col As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container may be Nothing, so it is released only on explicit disposal
        ' when it exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
