' Partial Windows Forms class for Form132 that holds the form's DataSet fields and counters,
' builds the form's controls in its constructor, and releases its components when the form is
' disposed.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Net.NetworkInformation
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.SuperGrid


Partial Public Class Form132
    Inherits System.Windows.Forms.Form


    Dim data_set250 As New DataSet
    Dim data_set78 As New DataSet
    Dim data_set77 As New DataSet
    Dim data_set76 As New DataSet
    Dim data_set20 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_set As New DataSet
    Dim data_set44 As New DataSet
    Dim lviw As Integer = 1
    ''' <summary>
    ''' The string "0" is converted implicitly to the Integer 0 when the field is initialized.
    ''' </summary>
    Private dont_bak As Integer = "0"

    Private AppRestart As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so that the form's controls exist before any other code
    ''' touches them.
    ''' </summary>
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
            ' This call sits in Finally so the base form still releases its own resources even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
