Imports System.Data.SqlClient

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The "create" of the new-database panel (GroupBox2; Button15 is its cancel): the database
    ''' named in TextBox3 is made on the server and listed in data_base with the company name
    ''' (TextBox8) and the start date, then the panel is closed and the list reloaded.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dname As String = TextBox3.Text.Trim
            If dname = "" Then Exit Sub
            CreateDatabase(CSMD, dname, False)
            Dim conn As New SqlConnection(CSDD)
            Dim cmd As New SqlCommand("insert into data_base (dname, usname, comp, pass, ldate, itime, otime) values (@dname, @usname, @comp, @pass, @ldate, @itime, @otime)", conn)
            cmd.Parameters.AddWithValue("@dname", dname)
            cmd.Parameters.AddWithValue("@usname", If(user_name, ""))
            cmd.Parameters.AddWithValue("@comp", TextBox8.Text.Trim)
            cmd.Parameters.AddWithValue("@pass", "")
            cmd.Parameters.AddWithValue("@ldate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@itime", Format(Now, "hh:mm tt"))
            cmd.Parameters.AddWithValue("@otime", "")
            Try
                conn.Open()
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try
            Button15_Click(sender, e)
            lod_dw()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1181")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
