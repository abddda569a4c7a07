' Declares Form104's working fields: a SqlClient data adapter and row, SQL text, integer counters
' and strings, all at their type defaults until assigned.
Imports System.Data.SqlClient
Partial Public Class Form104
    Dim data_adapter191 As SqlDataAdapter
    Dim data_row191 As DataRow
    Dim strSQL191 As String
    Dim kk191 As Integer
    Dim serial_kk191 As Integer
    Dim xx As String
    Dim xx1 As String
    Dim xx2 As String
    Dim xx3 As String
    Dim xx4 As String
    Dim xx5 As String
    Dim xx6 As String
    Dim xxx As String
    Dim frak As String
    Dim lnumbr As String
    Dim fnumbr As String
    Dim combqb1 As String
    Dim cuti As Integer
End Class
