' Lets SQL Server do all the summing and counting, so the form only copies each group's amo1,
' material, qty, total and moves into the grid and shows how many groups came back. Loading the
' form only sets the date range, and nothing is listed until the button is pressed.
Imports System.Data.SqlClient
''' <summary>
''' Point of sale sales analysis: the point of sale lines of bill2 (bill16 'i18') between two dates,
''' summed per material (quantity, amount and number of invoices), largest amount first.
''' </summary>
Public Class Form216
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet

    Private Sub Form216_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7310")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' amo and msum are cast to float before summing. A value that cannot convert makes the
            ' query fail, and the error box shows. count(distinct bnumber) counts each bill once:
            ' two lines on bill 5 and one on bill 7 give moves 2. A material under two amo1 values
            ' shows as two rows.
            data_adapter1 = New SqlDataAdapter("select amo1, material, sum(cast(amo as float)) as qty, sum(cast(msum as float)) as total, count(distinct bnumber) as moves from bill2 where bdate >= @strtdate and bdate <= @enddate and bill16 = 'i18' group by amo1, material order by total desc", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            ' Reset so Fill does not add rows to the last run's table.
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            DataGridView1.Rows.Clear()
            For Each r As DataRow In data_set1.Tables(0).Rows
                DataGridView1.Rows.Add(r("amo1"), r("material"), r("qty"), r("total"), r("moves"))
            Next
            ' This is the number of material groups, not an amount.
            Label4.Text = data_set1.Tables(0).Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7311")
        Finally
            ' Runs on error too, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
