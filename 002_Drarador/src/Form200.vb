' Opens a Form192 window from a tile and keeps an analog clock set to the current time on each
' timer tick; it also holds seven numbered groups of SQL Server data fields.
Imports System.Data.SqlClient
Public Class Form200


    Private Sub MetroTileItem9_Click(sender As Object, e As EventArgs) Handles MetroTileItem9.Click
        ' Each click makes a new Form192 and shows it without blocking, so repeated clicks open
        ' several windows.
        Dim win As New Form192()
        win.Show()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The clock updates only when Timer1 fires, so its interval sets how often it moves.
        AnalogClockControl1.Value = Now
    End Sub
    Private data_adapter7 As SqlDataAdapter, data_adapter6 As SqlDataAdapter, data_adapter5 As SqlDataAdapter, data_adapter4 As SqlDataAdapter, data_adapter3 As SqlDataAdapter, data_adapter2 As SqlDataAdapter, data_adapter1 As SqlDataAdapter
    ''' <summary>
    ''' These datasets are created with the form, while the adapters above start as Nothing.
    ''' </summary>
    Private data_set7 As New DataSet, data_set6 As New DataSet, data_set5 As New DataSet, data_set4 As New DataSet, data_set3 As New DataSet, data_set2 As New DataSet, data_set1 As New DataSet
    Private data_row As DataRow, data_row7 As DataRow, data_row6 As DataRow, data_row5 As DataRow, data_row4 As DataRow, data_row3 As DataRow, data_row2 As DataRow, data_row1 As DataRow
    Private strSQL7 As String, strSQL6 As String, strSQL5 As String, strSQL4 As String, strSQL3 As String, strSQL2 As String, strSQL1 As String
    Private kk7 As Integer, kk6 As Integer, kk5 As Integer, kk4 As Integer, kk3 As Integer, kk2 As Integer, kk1 As Integer
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click

    End Sub
End Class
