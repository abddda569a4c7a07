' Holds the form-level state for Form153: eleven SqlDataAdapter and DataSet pairs with matching
' query strings and counters, shared rows, date strings, and price and quantity values that
' persist between calls. The constructor builds the controls, and Dispose releases the designer's
' component container before the base form cleans up.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form153
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton10 As RadioButton

    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' These adapters stay Nothing until a query assigns them.
    ''' </summary>
    Dim data_adapter1, data_adapter2, data_adapter3, data_adapter4, data_adapter5, data_adapter6, data_adapter8, data_adapter9, data_adapter10, data_adapter11, data_adapter12 As SqlDataAdapter
    ''' <summary>
    ''' As New on a multi-name Dim gives each variable its own empty DataSet.
    ''' </summary>
    Dim data_set1, data_set2, data_set3, data_set4, data_set5, data_set6, data_set8, data_set9, data_set10, data_set11, data_set12 As New DataSet
    Dim data_row, data_row1, data_row2, data_row3, data_row4, data_row5, data_row6, data_row7, data_row8, data_row9, data_row10, data_row11, data_row12 As DataRow
    Dim strSQL1, strSQL2, strSQL3, strSQL4, strSQL5, strSQL6, strSQL8, strSQL9, strSQL10, strSQL11, strSQL12 As String
    Dim kkl, kk2, kk3, kk4, kk5, kk6, kk8, kk9, kk10, kk11, kk12, cr11, cr12 As Integer
    Dim strtdate As String
    Dim enddate As String
    Dim strtdate1 As String
    Dim dd As String
    Dim dgv1_llv As Integer = 0
    Dim aend2 As Integer = 0
    Dim aend1 As Integer
    Dim last_a As String
    Dim ferr1 As String
    Dim ferr2 As String
    Dim ifor As Integer
    Dim tnam As String
    Dim i_erorr As Integer
    Dim price_i153 As Decimal
    Dim price_ii153 As Decimal
    Dim quantity_i153 As Decimal
    ''' <summary>
    ''' The marker is kept as the string "-1", not as a number.
    ''' </summary>
    Dim mtgg As String = "-1"
    Dim acc_nname As String
    Dim txtx1 As String
    Dim start1 As Integer
    Dim rer_d2 As Integer
    Dim start2 As Decimal
    Dim i_n1 As String
    Dim i_n2 As String
    Dim i_n3 As String
    Dim mtgg2 As String
    Dim io As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
