' Inserts one row into the named table of the CSDD database, sending the seventeen string values
' as @t1 to @t17 in column order and Nothing as an empty string; an error is shown in a message
' box, not raised to the caller.
Imports System.Data.SqlClient

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of dsorce's data_base by position: dname, usname, comp, pass, ldate, itime,
    ''' otime and dba01 to dba10.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The table name is concatenated and the values are positional, so the table needs
            ' exactly seventeen columns in this order.
            cm.CommandText = ("insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17)")
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17}
            For i As Integer = 0 To vals.Length - 1
                cm.Parameters.AddWithValue("@t" & (i + 1), If(vals(i), ""))
            Next
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2253")
        Finally
            ' The connection is closed here even when the insert fails.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
