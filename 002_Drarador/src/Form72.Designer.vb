Partial Class Form72
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents ListBox6 As ListBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents CheckBox46 As CheckBox
    Friend WithEvents CheckBox47 As CheckBox
    Friend WithEvents CheckBox49 As CheckBox
    Friend WithEvents CheckBox50 As CheckBox
    Friend WithEvents CheckBox52 As CheckBox
    Friend WithEvents CheckBox53 As CheckBox
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents ListBox16 As ListBox
    Friend WithEvents ListBox17 As ListBox
    Friend WithEvents ListBox18 As ListBox
    Friend WithEvents ComboBox15 As ComboBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents ListBox23 As ListBox
    Friend WithEvents Label59 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents ListBox22 As ListBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents ListBox14 As ListBox

    Private data_set12 As New DataSet
    Private data_set11 As New DataSet
    Private data_set10 As New DataSet
    Private data_set9 As New DataSet
    Private data_set20 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private nfff As Integer = CInt("0")
    Private data_set22 As New DataSet
    Private lod_doo As Integer = CInt("1")
End Class
