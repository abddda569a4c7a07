Imports System.Data.SqlClient
''' <summary>
''' Item search popup of the stock count (Form39). It lists the items of treetable1 whose name holds
''' the text Form39 left in mt_f; the chosen name goes to mt_n (mt_fa stays 1) for Form39 to copy into
''' its item box, and the popup closes.
''' </summary>
Public Class Form70
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet

    Private Sub Form70_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = mt_f & ""
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ListBox1.Items.Clear()
            If TextBox1.Text.Trim = "" Then Exit Sub
            data_adapter1 = New SqlDataAdapter("select * from treetable1 where mname like '%' + @mname + '%' order by mname", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", TextBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            For i = 0 To data_set1.Tables(0).Rows.Count - 1
                ListBox1.Items.Add(data_set1.Tables(0).Rows(i)("mname"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7261")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        mt_n = ListBox1.SelectedItem.ToString()
        mt_fa = 1
        Me.Close()
    End Sub

    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListBox1.KeyPress
        If e.KeyChar = Chr(13) Then Button1_Click(sender, e)
    End Sub
End Class
