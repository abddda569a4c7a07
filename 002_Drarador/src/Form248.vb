Imports System.Data.SqlClient
''' <summary>
''' Browser of the point of sale button pictures that Form245 manages: the materials that have a
''' picture in drarador_ph02 (keyed by the treetable1 mnumber in taa01) are listed by name, and the
''' chosen one's picture is shown.
''' </summary>
Public Class Form248
    Dim data_set1 As New DataSet

    Private Sub Form248_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim data_adapter1 As New SqlDataAdapter("select drarador_ph02.taa01, treetable1.mname from drarador_ph02 inner join treetable1 on treetable1.mnumber = drarador_ph02.taa01 order by treetable1.mname", CSUD)
            data_adapter1.Fill(data_set1)
            For Each r As DataRow In data_set1.Tables(0).Rows
                ListBox1.Items.Add(r("mname"))
            Next
            Label1.Text = data_set1.Tables(0).Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7361")
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            If ListBox1.SelectedIndex < 0 Then Exit Sub
            Dim code As String = data_set1.Tables(0).Rows(ListBox1.SelectedIndex)("taa01") & ""
            Dim data_adapter2 As New SqlDataAdapter("select photo from drarador_ph02 where taa01 = @taa01", CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", code)
            Dim data_set2 As New DataSet
            data_adapter2.Fill(data_set2)
            PictureBox1.Image = Nothing
            If data_set2.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(data_set2.Tables(0).Rows(0)("photo")) Then
                Dim b1() As Byte = data_set2.Tables(0).Rows(0)("photo")
                PictureBox1.Image = System.Drawing.Bitmap.FromStream(New System.IO.MemoryStream(b1))
            End If
            Label1.Text = ListBox1.SelectedItem & "  -" & code
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7362")
        End Try
    End Sub
End Class
