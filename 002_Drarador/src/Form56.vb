' Declares the controls and form-wide working variables of a Windows Forms window. Because the
' class is Partial, each declaration here is a field shared by every part of Form56, so all its
' methods read and write the same values. The controls are declared WithEvents so methods can
' subscribe to their events with Handles clauses. No field is assigned here, so each holds its
' type's default until code sets it.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Math
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports DevComponents.DotNetBar
Imports System.Management
Imports QRCoder
Imports zxing
Imports DevComponents.Editors.IntegerInput
Imports System.Data.OleDb
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. Reassigning a
    ''' WithEvents field moves its Handles-bound handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Label77 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label74 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label127 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label134 As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label139 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label86 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label87 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label88 As Label
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label135 As Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    ''' <summary>
    ''' DataGrid is the older Windows Forms grid, not DataGridView, and it shows the rows of
    ''' whatever source it is bound to.
    ''' </summary>
    Friend WithEvents DataGrid2 As DataGrid
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents DataGrid5 As DataGrid
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents DataGrid4 As DataGrid
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label67 As Label
    ''' <summary>
    ''' With the default AutoCheck, two radio buttons in the same parent container clear each other,
    ''' so at most one is checked at a time.
    ''' </summary>
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents MainMenu1 As MainMenu
    Friend WithEvents MenuItem1 As MenuItem

    'Zmienne
    Dim data_set As DataSet
    ''' <summary>
    ''' These start as Nothing, so any member access before assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim data_table As DataTable
    ''' <summary>
    ''' In a VB.NET Dim list, the As clause applies to every name before it, so all twenty of these
    ''' are Integer fields starting at 0. With overflow checking on, a result beyond 2,147,483,647
    ''' throws OverflowException.
    ''' </summary>
    Dim op_ki, level1, level, nu, ch, xnew, ser, new_number, ZW, lin1, lin2, lin3, lin4, matex1, xxx, xxx1, come_from, s, ch1, zzz As Integer
    ''' <summary>
    ''' The same rule makes these eleven names Integer as well.
    ''' </summary>
    Dim na, first_num, last_num, wanttosum, car, order_kind, aa, h, k, re, ri As Integer
    ''' <summary>
    ''' These six strings start as Nothing. The &amp; operator accepts Nothing, but calling a String
    ''' method on one throws.
    ''' </summary>
    Dim des, number1, prim1, oname, matnamex, em As String
    ''' <summary>
    ''' Decimal stores base-10 values exactly, so 0.1D + 0.2D equals 0.3D, which Double does not
    ''' guarantee.
    ''' </summary>
    Dim aamount, mmed, lbay, prof, lsel As Decimal
    ''' <summary>
    ''' Private gives yy the same access as the Dim fields around it: only code inside Form56 can
    ''' use it.
    ''' </summary>
    Private yy As Integer
    Dim nb As Boolean
    ''' <summary>
    ''' Both commands are Nothing until assigned. A SqlCommand needs an open Connection before
    ''' ExecuteReader or ExecuteNonQuery can run.
    ''' </summary>
    Dim oCmd As SqlCommand 'Declare SqlCommand
    Dim oCmd1 As SqlCommand 'Declare SqlCommand
End Class
