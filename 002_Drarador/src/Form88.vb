' Sets up a Windows form: the constructor builds its controls, disposal releases the component
' container, and fields hold five empty DataSets plus helper state.
Imports System.Data.SqlClient

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Dim mnuColoring As New MenuColoring
    Dim Item As New ListViewItem

    Dim data_set3 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim dao As Integer = 1
    Dim StartDate As Object = #10/31/1883#

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form always disposes, even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
