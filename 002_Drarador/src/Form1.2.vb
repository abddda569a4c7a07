' Holds the form's shared state (many DataSet instances, counters and flags); the constructor
' builds the designer controls, and Dispose releases the component container before the base form
' cleans up.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim mnuColoring As New MenuColoring

    'Required by the Windows Form Designer

    Dim dbname As String = "Data"

    ''' <summary>
    ''' Every variable in this list gets its own new DataSet, because As New applies to each name in
    ''' a VB multi-variable declaration.
    ''' </summary>
    Dim data_set250, data_set249, data_set100, data_set78, data_set77, data_set76, data_set24, data_set23, data_set22, data_set21, data_set20, data_set8, data_set7, data_set6, data_set5, data_set4, data_set3, data_set2, data_set1, data_set As New DataSet

    Dim Item As New ListViewItem
    Dim doo As Integer = "0"

    Dim AppRestart As Boolean = False
    Dim lviw As Integer = 1


    Public doo_tim4 As Integer = 1

    Dim dont_bak As Integer = "0"

    Dim data_set44 As New DataSet

    Dim desk_b As Integer = 0

    Dim main_title As String = "DorroRio"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose, not during finalization, and only
        ' when it exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
