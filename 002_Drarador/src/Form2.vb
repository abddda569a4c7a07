Imports System.Data.SqlClient
''' <summary>
''' Report log of one support call: the drarador34 reports whose taa03 is the call number in
''' TextBox3. Callers fill TextBox3 and either press ToolStripButton1 before Show, or set dooff2 = 2
''' so that Load runs the search (dooff2 then goes back to 1). A double-click opens the report in
''' Form168.
''' </summary>
Public Class Form2
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_row1 As DataRow

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        If dooff2 = 2 Then
            dooff2 = 1
            ToolStripButton1_Click(sender, e)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Text = "عرض سجل التقارير للاتصال رقم " & TextBox3.Text.Trim
            data_adapter1 = New SqlDataAdapter("select * from drarador34 where taa03 = @taa03 order by taa18,taa37", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", TextBox3.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            DataGridView1.Rows.Clear()
            For i = 0 To data_set1.Tables(0).Rows.Count - 1
                data_row1 = data_set1.Tables(0).Rows(i)
                DataGridView1.Rows.Add(data_row1("taa01"), data_row1("taa18"), data_row1("taa37"), data_row1("taa07"), data_row1("taa02"))
            Next
            Label1.Text = data_set1.Tables(0).Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7231")
        End Try
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ff168_number = Val(DataGridView1.CurrentRow.Cells("Column1").Value & "")
        If ff168_number = 0 Then Exit Sub
        ff168_c_number = 0
        Dim f As New Form168
        f.Show()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
