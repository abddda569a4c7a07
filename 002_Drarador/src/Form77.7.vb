Imports System.Data.SqlClient

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As PictureBox
    Dim data_adapter4 As SqlDataAdapter
    Dim strSQL4 As String

    ''' <summary>
    ''' Finds the hamzaph rows whose txt equals r_photo, shows the matching image in PictureBox1,
    ''' then re-encodes whatever image is shown and inserts it as a new hamzaphp row.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' A Nothing r_photo is sent as an empty string, so the query parameter never carries a
            ' null.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            For x As Integer = 0 To data_set4.Tables(0).Rows.Count - 1
                ' The previous image is kept here and disposed after the swap, so each replaced
                ' bitmap releases its resources.
                Dim old_img As Image = PictureBox1.Image
                If x = 0 Then


                    Dim ImageData As Byte() = data_set4.Tables(0).Rows(x).Item("photo")

                    Dim ms As New System.IO.MemoryStream(ImageData)

                    PictureBox1.Image = System.Drawing.Bitmap.FromStream(ms)
                Else
                    ' Only the first row's blob is decoded; each later row loads wph.jpg instead,
                    ' so with three matches the file image ends up displayed and inserted.
                    PictureBox1.Image = System.Drawing.Bitmap.FromFile(pp1 & "wph.jpg")

                End If
                If old_img IsNot Nothing Then old_img.Dispose()
            Next


            Dim connection As SqlConnection
            Dim command As SqlCommand
            Dim insertSQL As String
            Dim ms3 As New System.IO.MemoryStream
            Dim arrImage() As Byte
            'Bitmap to Byte...
            If PictureBox1.Image Is Nothing Then Exit Sub
            ' Saving in the image's own RawFormat keeps its original encoding in the stored bytes.
            PictureBox1.Image.Save(ms3, PictureBox1.Image.RawFormat)
            arrImage = ms3.ToArray()
            ms3.Close()

            connection = New SqlConnection(CSUD)
            command = New SqlCommand

            insertSQL = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            command = New SqlCommand(insertSQL, connection)

            'Create parameters for the SQL Insert statement
            With command.Parameters
                .Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = arrImage

            End With

            ' The Finally closes the connection even when the insert throws.
            Try
                connection.Open()
                command.ExecuteNonQuery()
            Finally
                connection.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4073")

        End Try
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' A text change is forwarded to Process4_Exited with the same sender and arguments.
        Process4_Exited(sender, e)
    End Sub


End Class
