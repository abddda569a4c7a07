Imports System.Data.SqlClient

Partial Public Class Form153
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties the account's table on the CSUD connection, the way Form17 clears its account
    ''' tables before a rebuild.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim sSqlString As String = "delete from " & table_name
        Dim cmdToExecute As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSqlString, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2020")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
End Class
