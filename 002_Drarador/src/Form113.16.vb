Imports System.Data.SqlClient
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Movements of a main account (cchek 2): its table is emptied and refilled by fra with one
    ''' balance row per sub-account (a sub-account that is itself a main account is summed first),
    ''' then lode_haraka1 shows the rows and the totals of the selected account.
    ''' </summary>
    Sub scal(ByVal names As String)
        Try
            Dim tt As String
            tt = Modify_table(names)
            tt = Modify_table(tt)
            tt = Modify_table(tt)
            If Not table_exists(tt) Then insert_table(tt)
            delet_record(tt)
            Dim ds As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable where aprim = @aprim order by fraction asc", CSUD)
            da.SelectCommand.Parameters.AddWithValue("@aprim", If(names, ""))
            da.Fill(ds)
            For k As Integer = 0 To ds.Tables(0).Rows.Count - 1
                If ds.Tables(0).Rows(k).Item("cchek").ToString = "2" Then
                    scal(ds.Tables(0).Rows(k).Item("acom").ToString.Trim)
                End If
                fra(names, ds.Tables(0).Rows(k).Item("acom").ToString.Trim)
            Next
            If names = selected_mat Then lode_haraka1()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1058")
        End Try
    End Sub
End Class
