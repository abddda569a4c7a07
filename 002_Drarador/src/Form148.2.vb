' Declares part of a Windows Forms form: a set of DataSet fields, a public ListViewItem, three
' integer fields with starting values, the constructor and the disposal override. The fields are
' created together with each form instance, before the constructor body runs.
Imports DevComponents.DotNetBar
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each DataSet field starts as a new empty DataSet rather than Nothing.
    ''' </summary>
    Private data_set37 As New System.Data.DataSet
    Private data_set23 As New System.Data.DataSet
    Private data_set101 As New System.Data.DataSet
    Private data_set100 As New System.Data.DataSet
    Private data_set89 As New System.Data.DataSet
    Private data_set36 As New System.Data.DataSet
    Private data_set35 As New System.Data.DataSet
    Private data_set34 As New System.Data.DataSet
    Private data_set33 As New System.Data.DataSet
    Private data_set31 As New System.Data.DataSet
    Private data_set32 As New System.Data.DataSet
    Private data_set30 As New System.Data.DataSet
    Private data_set22 As New System.Data.DataSet
    Private data_set21 As New System.Data.DataSet
    Private data_set20 As New System.Data.DataSet
    Private data_set19 As New System.Data.DataSet
    Private data_set18 As New System.Data.DataSet
    Private data_set17 As New System.Data.DataSet
    Private data_set16 As New System.Data.DataSet
    Private data_set15 As New System.Data.DataSet
    Private data_set14 As New System.Data.DataSet
    Private data_set13 As New System.Data.DataSet
    Private data_set12 As New System.Data.DataSet
    Private data_set11 As New System.Data.DataSet
    Private data_set10 As New System.Data.DataSet
    Private data_set9 As New System.Data.DataSet
    Private data_set8 As New System.Data.DataSet
    Private data_set7 As New System.Data.DataSet
    Private data_set6 As New System.Data.DataSet
    Private data_set4 As New System.Data.DataSet
    Private data_set3 As New System.Data.DataSet
    Private data_set As New System.Data.DataSet
    Private data_set5 As New System.Data.DataSet
    Private data_set2 As New System.Data.DataSet
    ''' <summary>
    ''' Public, so code outside the form can read or replace it; it starts as an empty item.
    ''' </summary>
    Public Item As New ListViewItem
    ''' <summary>
    ''' lodd1 starts at 1, while ro and r1_nd start at -1.
    ''' </summary>
    Dim lodd1 As Integer = 1
    Dim ro As Integer = -1
    Dim r1_nd As Integer = -1

    ''' <summary>
    ''' InitializeComponent creates and lays out the designer controls, so it must run before any
    ''' control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Для переопределения метода Dispose используйте форму Windows Forms Designer.  
    'Не изменяйте этот метод с помощью редактора кода.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
