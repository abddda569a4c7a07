' Declares Form205's grid columns, a checkbox and combo box, and the private state it keeps for
' six parallel SQL queries. Each query slot pairs an SqlDataAdapter, a DataRow, an SQL string and
' an Integer that share the same numeric suffix. Date and time values are held as strings, and
' three groups of Decimal accumulators are kept with the suffixes p, r and t.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Point
Imports System.Windows.Forms
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form205
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any handler with a Handles clause for these controls is attached
    ''' automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents CheckBox6 As CheckBox
    ''' <summary>
    ''' These text columns belong to a DataGridView. Their declaration order here does not set the
    ''' on-screen column order.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column21 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column20 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column17 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column18 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column19 As DataGridViewTextBoxColumn
    Friend WithEvents Column22 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields Private. Numbers 1 to 6 match the strSQL, data_row and
    ''' kk fields below.
    ''' </summary>
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL6 As String
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Integer fields start at 0 and strings at Nothing until assigned.
    ''' </summary>
    Dim kk6 As Integer
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Dates are stored as String, not DateTime, so comparing them as text is not the same as
    ''' comparing them as dates.
    ''' </summary>
    Dim todydate As String
    Dim strtdate As String
    Dim enddate As String
    Dim strtdate1 As String
    Dim enddate1 As String
    Dim now_date As String

    Dim s_time As String
    Dim E_time As String
    Dim E_time1 As String
    Dim ttt3 As String
    Dim item As ListViewItem
    Dim cr11 As Integer
    Dim sift1 As Integer

    Dim row_r As Integer

    ''' <summary>
    ''' Decimal totals start at 0. The p and r groups use indexes 1 to 5 plus 9, and the t group
    ''' uses 1 to 6.
    ''' </summary>
    Dim tot1_205p As Decimal
    Dim tot2_205p As Decimal
    Dim tot3_205p As Decimal
    Dim tot4_205p As Decimal
    Dim tot5_205p As Decimal


    Dim tot9_205p As Decimal

    Dim tot1_205r As Decimal
    Dim tot2_205r As Decimal
    Dim tot3_205r As Decimal
    Dim tot4_205r As Decimal
    Dim tot5_205r As Decimal

    Dim tot9_205r As Decimal

    Dim tot1_205t As Decimal
    Dim tot2_205t As Decimal
    Dim tot3_205t As Decimal
    Dim tot4_205t As Decimal
    Dim tot5_205t As Decimal
    Dim tot6_205t As Decimal

    Dim r1_n2 As String
    Dim r1_n1 As String

    ''' <summary>
    ''' These fields are separate from the numbered query slots. i_prof is the only Decimal among
    ''' them.
    ''' </summary>
    Dim i_prof As Decimal
    Dim i_kode As String
    Dim i_name As String
    Dim mhm As String
    Dim mhm1 As String
    Dim mhm3 As String
    Dim mhm4 As String
End Class
