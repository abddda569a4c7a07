' Declares the form's fields, builds its controls in the constructor, and releases its component
' container when the form is disposed.
Imports DevComponents.DotNetBar

Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each name in this one declaration gets its own separate DataSet instance.
    ''' </summary>
    Dim data_set16, data_set14, data_set19, data_set191, data_set22, data_set21, data_set23, data_set11, data_set2, data_set5 As New DataSet
    Dim doww As Integer = 1
    Dim new_id1 As String = ""
    Dim Item As ListViewItem = New ListViewItem()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, and only if the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
