Imports System.Data.SqlClient
''' <summary>
''' List of the maintenance contract cards that Form171 keeps in drarador33 (header rows, taa24 =
''' '1'), by contract date or by a name or company text. A double-click puts the card number in
''' mhm172 and opens Form171, which loads that card and sets mhm172 back to 0.
''' </summary>
Public Class Form172
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String

    Private Sub Form172_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The list starts from the first day of the financial year.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7200")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' Dates are kept as yyyy/MM/dd text, so the range compares as text.
            strSQL1 = "select * from drarador33 where taa24 = '1' and taa04 >= @strtdate and taa04 <= @enddate order by taa04,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7201")
        End Try
    End Sub

    ''' <summary>
    ''' Searches from two characters on, in the name (taa06) and the company (taa07), whatever the dates.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim dd As String = TextBox1.Text.Trim
            If dd.Length < 2 Then Exit Sub
            strSQL1 = "select * from drarador33 where taa24 = '1' and (taa06 like '%' + @dd + '%' or taa07 like '%' + @dd + '%') order by taa04,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7202")
        End Try
    End Sub

    Sub fill_grid()
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        DataGridView1.Rows.Clear()
        For i = 0 To data_set1.Tables(0).Rows.Count - 1
            data_row1 = data_set1.Tables(0).Rows(i)
            DataGridView1.Rows.Add(data_row1("taa01"), data_row1("taa03"), data_row1("taa04"), data_row1("taa06"), data_row1("taa07"), data_row1("taa08"), data_row1("taa28"))
        Next
        Label4.Text = data_set1.Tables(0).Rows.Count
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        mhm172 = Val(DataGridView1.CurrentRow.Cells("Column1").Value & "")
        If mhm172 = 0 Then Exit Sub
        Dim f As New Form171
        f.Show()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
