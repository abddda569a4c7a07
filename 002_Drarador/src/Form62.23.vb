Imports System.Data.SqlClient

Partial Public Class Form62
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets mchek of the group whose mnumber is t2, as the account tree sets cchek on its parent;
    ''' the delete routines pass 0 when the group has no children left.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set mchek = @t1 where mnumber = @t2"
        Dim cmd As New SqlCommand(strSQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1601")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
