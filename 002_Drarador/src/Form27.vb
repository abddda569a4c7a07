''' <summary>
''' Opened from the item menus and by double-clicking an item's picture ("tameel matrial") with the
''' item's number in lode_mat11. It is the items guide Form62, with that item's card selected in the
''' tree (tree captions are "number  -name" or "name  -number"); lode_mat11 is then cleared.
''' </summary>
Public Class Form27
    Inherits Form62

    Private Sub Form27_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If lode_mat11 = "" Then Exit Sub
            Dim da As New SqlClient.SqlDataAdapter("select * from treetable1 where mnumber = @mnumber", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@mnumber", lode_mat11)
            Dim ds As New DataSet
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                Dim mname As String = ds.Tables(0).Rows(0)("mname").ToString.Trim
                select_node(lode_mat11.Trim & "  -" & mname)
                If TreeView1.SelectedNode Is Nothing OrElse Not TreeView1.SelectedNode.Text.Contains(lode_mat11.Trim) Then
                    select_node(mname & "  -" & lode_mat11.Trim)
                End If
            End If
            lode_mat11 = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7291")
        End Try
    End Sub
End Class
