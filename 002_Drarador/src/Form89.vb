' Keeps the form's shared state (five empty DataSet objects, a MenuColoring helper, a public
' ListViewItem and several counter, text and amount fields), plus the constructor that builds the
' form and a Dispose override that releases its components.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.Windows
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Xml.Serialization

Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private mnuColoring As New MenuColoring
    Dim data_set5 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set11 As New DataSet
    Dim data_set14 As New DataSet
    Dim data_set19 As New DataSet
    Public item As New ListViewItem
    Dim nnb, sere, taab As Integer
    Dim snnb, xx, tkd, ntkd, ntkd3, tt13, tt22 As String
    Dim deb1, cre1, bal1 As Decimal
    Dim ss1 As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
