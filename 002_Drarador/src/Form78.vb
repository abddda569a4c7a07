Imports System.Data.SqlClient
''' <summary>
''' Payment reminder for the invoice that the caller left in the tzkeer values (tzkeer8 the kind,
''' tzkeer1 the payment type, tzkeer2, tzkeer3 the invoice date yyyy/MM/dd, tzkeer4 the statement).
''' Saving writes the reminder into the diary table on the chosen date, where Form1's calendar lists
''' it.
''' </summary>
Public Class Form78

    Private Sub Form78_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = tzkeer8 & " " & tzkeer1 & " " & tzkeer2
        TextBox2.Text = tzkeer3
        TextBox3.Text = "تذكير بفاتورة " & tzkeer8 & " " & tzkeer1 & " بتاريخ " & tzkeer3 & " " & tzkeer4
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox3.Text.Trim = "" Then Exit Sub
        Dim cn As New SqlConnection(CSUD)
        Try
            cn.Open()
            ' The diary row: time, date, text, state and user, as Form1's own diary entries.
            Dim cmd As New SqlCommand("insert into diary (dtime, ddate, dtext, dstat, dname) values (@dtime, @ddate, @dtext, @dstat, @dname)", cn)
            cmd.Parameters.AddWithValue("@dtime", Format(DateTimePicker2.Value, "hh:mm tt"))
            cmd.Parameters.AddWithValue("@ddate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@dtext", TextBox3.Text.Trim)
            cmd.Parameters.AddWithValue("@dstat", "تذكير")
            cmd.Parameters.AddWithValue("@dname", user_name & "")
            cmd.ExecuteNonQuery()
            MsgBox("تم حفظ التذكير بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تذكير")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7271")
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
