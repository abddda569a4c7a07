Partial Public Class Form231

    ''' <summary>
    ''' Sets column t1 to t2 in the rows of table_name whose t3 is t4; as in Form62, which this form copies.
    ''' </summary>
    Public Sub update_record6(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)

        oCmd = New SqlClient.SqlCommand
        ' A new connection is built from CSUD on every call. With SqlClient pooling the physical
        ' connection is reused, and the Close in Finally returns it to the pool.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sqlstring As String
        ' Identifiers cannot be parameters, so table_name, t1 and t3 are spliced into the text and
        ' must be valid names. Only the values are bound. Every row whose t3 column equals t4 is
        ' updated, not only the first.
        sqlstring = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        ' cmd carries the statement. oCmd only supplies the connection object.
        Dim cmd As New SqlClient.SqlCommand(sqlstring, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        ' Errors are shown in a message box and not rethrown. Callers cannot tell that the update
        ' failed and carry on.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2483")
        Finally
            ' Close runs even when Open failed. Closing a connection that never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
