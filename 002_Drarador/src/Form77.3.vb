' Deletes the rows of a named table where two named columns equal two given values, reporting any
' failure in a message box.
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim str As String = "delete from " & table_name & " where " & t1 & " = @p1 and " & t3 & " = @p2 "
        Dim sqlCommand = New SqlClient.SqlCommand(str, oCmd.Connection)
        ' Nothing is sent as an empty string, so it matches empty values, not NULL.
        sqlCommand.Parameters.AddWithValue("@p1", If(t2, ""))
        sqlCommand.Parameters.AddWithValue("@p2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5032")
        Finally
            ' Closing in Finally frees the connection even when the delete fails.
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
