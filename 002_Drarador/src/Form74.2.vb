Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports DesktopSerialIO

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mnuColoring As New MenuColoring
    Dim data_set13 As New DataSet
    Dim data_set15 As New DataSet
    Dim data_set10 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set12 As New DataSet
    Dim data_set17 As New DataSet
    Dim data_set101 As New DataSet
    Dim data_set102 As New DataSet
    Dim data_set103 As New DataSet
    Dim data_set104 As New DataSet
    Dim data_set20 As New DataSet
    Public Item As New ListViewItem
    Private lodd1 As Integer = 1
    Private Form_Load74 As Integer = 0
    ''' <summary>
    ''' The string "1" becomes the Integer 1 through implicit conversion.
    ''' </summary>
    Private serch1 As Integer = "1"
    Private flop_i As Integer = 1
    Dim viw_e As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not from the finalizer,
            ' and only when the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
