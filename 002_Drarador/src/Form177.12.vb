' Looks up bshow5 from table bshow3 for the row matching both arguments, taking the last match
' when several exist and returning Nothing when none match or the query fails.
Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    'location t1, t2 จะเอา  bshow3 ถ้าว่าง จะเอา bshow5  (select หน่วย sELECT bshow3,bshow5)
    Public Function Location_i(t1 As String, t2 As String)

        Try

            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlClient.SqlDataAdapter(strSQL38, CSUD)
            ' A Nothing argument is sent as an empty string, so it matches only empty column
            ' values.
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet
            data_adapter38.Fill(data_set38)
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Location_i = data_row38.Item("bshow5")
            End If

        Catch ex As Exception
            ' Failures are reported in a message box, not raised.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A5337")
        End Try

    End Function

End Class
