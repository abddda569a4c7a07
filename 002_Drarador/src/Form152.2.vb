' Clears the filter controls when the first combo box changes, and updates one column of matching
' rows through parameters. Updating only needs the CSUD connection string.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient

Partial Public Class Form152
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While this equals 1, selection changes in ComboBoxEx1 leave the other controls untouched.
    ''' </summary>
    Public daoooo As Integer

    Private Sub ComboBoxEx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEx1.SelectedIndexChanged
        If daoooo <> 1 Then
            ' Choosing a specific entry resets ComboBoxEx2 to the show-all entry.
            If ComboBoxEx1.Text <> "عرض الكل" Then
                ComboBoxEx2.Text = "عرض الكل"
                TextBox1.Text = ""
            End If
            If ComboBoxEx1.Text = "عرض الكل" Then
                TextBox1.Text = ""
            End If
        End If
    End Sub
    Sub update_record33(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New System.Data.SqlClient.SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            ' Table and column names are pasted into the SQL text. Only the new value and key are
            ' parameters, and Nothing becomes an empty string.
            Dim kk As String = "update " & table_name & " set " & t1 & " = @value where " & t3 & " = @key"
            Dim cm As New SqlCommand(kk, oCmd.Connection)
            cm.Parameters.AddWithValue("@value", If(t2, ""))
            cm.Parameters.AddWithValue("@key", If(t4, ""))
            oCmd.Connection.Open()
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4648")
        Finally
            ' This runs on success or failure, closing the connection that cm shares.
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
