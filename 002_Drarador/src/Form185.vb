' Fills the cheque grid from whichever query ran last. The date button and the search box each put
' a parameterized select into data_adapter1 and then call fill_grid, so fill_grid works only after
' one of them has set the adapter. Loading the form runs the date query once, which means the list
' already shows the financial year's cheques when it opens. Each handler shows its own error code,
' so a message tells which step failed.
Imports System.Data.SqlClient
''' <summary>
''' List of the payment cheques that Form183 keeps in libraa06, by cheque date (taa02) or by a cheque
''' number, beneficiary or statement text. A double-click puts the cheque's taa01 in mhm185i and opens
''' Form183, which loads that cheque and sets mhm185i back to 0.
''' </summary>
Public Class Form185
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String

    Private Sub Form185_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The list starts from the first day of the financial year.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ' The click handler is called directly to run the first date query.
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7210")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' taa02 is compared as text. The zero-padded yyyy/MM/dd form makes text order follow
            ' date order, so month 09 sorts before 10.
            strSQL1 = "select * from libraa06 where taa02 >= @strtdate and taa02 <= @enddate order by taa02,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            ' Only the day part of Now is sent, so cheques dated on the end day still match.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7211")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim dd As String = TextBox1.Text.Trim
            ' With fewer than two characters nothing is queried and the grid keeps its last list.
            ' Clearing the box does not bring back the date list.
            If dd.Length < 2 Then Exit Sub
            ' This search ignores the dates. Any % or _ typed in the box acts as a LIKE wildcard.
            strSQL1 = "select * from libraa06 where taa04 like '%' + @dd + '%' or taa06 like '%' + @dd + '%' or taa11 like '%' + @dd + '%' order by taa02,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7212")
        End Try
    End Sub

    Sub fill_grid()
        ' A fresh DataSet keeps Fill from adding these rows to the previous query's table.
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        DataGridView1.Rows.Clear()
        For i = 0 To data_set1.Tables(0).Rows.Count - 1
            data_row1 = data_set1.Tables(0).Rows(i)
            DataGridView1.Rows.Add(data_row1("taa01"), data_row1("taa02"), data_row1("taa04"), data_row1("taa06"), data_row1("taa08"), data_row1("taa11"))
        Next
        ' Shows the number of listed cheques, 0 when nothing matched.
        Label4.Text = data_set1.Tables(0).Rows.Count
    End Sub

    Private Sub DataGridView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' An empty cell becomes "" and Val turns it into 0. Text that does not start with a number
        ' also gives 0.
        mhm185i = Val(DataGridView1.CurrentRow.Cells("Column1").Value & "")
        If mhm185i = 0 Then Exit Sub
        Dim f As New Form183
        f.Show()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
