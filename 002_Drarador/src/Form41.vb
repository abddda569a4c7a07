' Lets the user pick a date range, which defaults to ffdate through today. ToolStripButton1 then
' runs one grouped query over bill2, copies each result row into DataGridView1 and puts the row
' count in Label4.
Imports System.Data.SqlClient
''' <summary>
''' Most-moving materials: the sale lines of bill2 (bill16 'i1', 'i2' and the point of sale 'i18')
''' between two dates, summed per material and listed from the largest quantity sold down.
''' </summary>
Public Class Form41
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet

    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7300")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Quantities and amounts are cast to float before summing. A code that appears with
            ' two material names gives two rows, and moves counts that group's sale lines.
            data_adapter1 = New SqlDataAdapter("select amo1, material, sum(cast(amo as float)) as qty, sum(cast(msum as float)) as total, count(*) as moves from bill2 where bdate >= @strtdate and bdate <= @enddate and (bill16 = 'i1' or bill16 = 'i2' or bill16 = 'i18') group by amo1, material order by qty desc", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            ' A fresh DataSet on each run, since a Fill into the old one would add the new rows to
            ' the earlier results.
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            DataGridView1.Rows.Clear()
            For Each r As DataRow In data_set1.Tables(0).Rows
                ' The cells go in the grid's column order: code, name, quantity, total, moves.
                DataGridView1.Rows.Add(r("amo1"), r("material"), r("qty"), r("total"), r("moves"))
            Next
            Label4.Text = data_set1.Tables(0).Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7301")
        Finally
            ' Restores the cursor even when the query fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
