' Deletes rows from SQL Server tables and copies a looked-up photo into the hamzaphp table.
' r_print_photo empties hamzaphp through delet_hamzaphp, fetches the photo in hamzaph whose txt
' matches, and shows it (or wph.jpg) in PictureBox1. It then re-encodes the shown image and
' inserts it. Each delete opens its own connection from CSUD through the shared oCmd field, and
' errors appear as message boxes.
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    Public Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Com As String
        ' Only the compared value is a parameter, while the table and column names become part of
        ' the command text.
        Com = "delete from " + table_name + " where " + t1 + " = @t2"
        Dim cmd As SqlCommand = New SqlCommand(Com, oCmd.Connection)
        ' A Nothing value is sent as an empty string, so the parameter always has a value.
        cmd.Parameters.AddWithValue("@t2", If(t2, String.Empty))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2762")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Com As String
        Com = "delete from " + table_name
        Dim cmd As SqlCommand = New SqlCommand(Com, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub r_print_photo(r_photo As String)
        Try
            Dim ds As DataSet = New DataSet
            ' Delete errors are shown inside delet_hamzaphp and not rethrown, so the lookup still
            ' runs after a failed delete.
            delet_hamzaphp("hamzaphp")
            Dim Com As String
            Com = "select * from hamzaph where txt = @txt "
            Dim da1 As New SqlDataAdapter(Com, CSUD)
            da1.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, String.Empty))
            Dim ds1 As New DataSet
            da1.Fill(ds1)
            ' This checks for exactly one match: two rows give 1, which is not 0, so the fallback
            ' image is used.
            If ds1.Tables(0).Rows.Count - 1 = 0 Then
                Dim imagec As Byte() = ds1.Tables(0).Rows(0)("photo"), _
                    ms1 As New MemoryStream(imagec)
                PictureBox1.Image = Image.FromStream(ms1)
            Else
                Dim oldImage As Image = PictureBox1.Image
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(pp1 + "wph.jpg")))
                ' The old image is disposed only after the box holds its replacement.
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End If
            Dim ms As New MemoryStream
            ' RawFormat keeps the image's own encoding, so the image from wph.jpg is saved in that
            ' file's format.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim ms3 As Byte() = ms.ToArray()
            ms.Close()
            Dim conn As SqlConnection = _
new SqlConnection(CSUD), _
        cmd As SqlCommand = New SqlCommand
            Dim sql = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd2 As SqlCommand = New SqlCommand(sql, conn)
            cmd2.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = ms3
            Try
                conn.Open()
                cmd2.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1066")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click
    End Sub

End Class
