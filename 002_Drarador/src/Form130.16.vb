' Updates two columns of the rows matching one column value in a given table, over oCmd's
' connection.
Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Sub update_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        ' Names t1, t3, t5 are spliced into the text; only values are parameters.
        Dim strsql As String = "update " & table_name & " set " & t1 & " = @p1," & t3 & " = @p2 where " & t5 & " = @p3"
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@p1", If(t2, ""))
        cmd.Parameters.AddWithValue("@p2", If(t4, ""))
        cmd.Parameters.AddWithValue("@p3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch To_Err As Exception
            MsgBox(To_Err.Message, MsgBoxStyle.Exclamation, "DorroRio - A2588")
        Finally
            ' Closes even after an error, so later calls can reopen it.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
