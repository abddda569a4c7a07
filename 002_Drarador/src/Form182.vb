Imports System.Data.SqlClient
''' <summary>
''' Profit and loss per invoice: for every stock item (treetable1, mchek = 1) its movement table holds
''' one row per invoice line with the line's profit and discount, as the most-profitable-materials
''' report Form46 reads them. The sale rows between two dates are summed per invoice (profit minus
''' discount) and listed by invoice.
''' </summary>
Public Class Form182
    Dim mnuColoring As New MenuColoring

    Private Sub Form182_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7320")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strtdate As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Dim enddate As String = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' One entry per invoice kind and number: date, account and the running profit.
            Dim bills As New SortedDictionary(Of String, Object())
            Dim items As New DataSet
            Dim da As New SqlDataAdapter("select * from treetable1 where mchek = 1", CSUD)
            da.Fill(items)
            For Each item As DataRow In items.Tables(0).Rows
                Dim mcom As String = Modify_table(Modify_table(Modify_table(item("mcom"))))
                Dim rows As New DataSet
                da = New SqlDataAdapter("select * from " & mcom & " where (bkind = 'مبيع آجل' or bkind = 'مبيع نقدي') and bdate >= @strtdate and bdate <= @enddate", CSUD)
                da.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
                da.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
                da.Fill(rows)
                For Each r As DataRow In rows.Tables(0).Rows
                    Dim key As String = r("bkind") & "|" & Format(Val(r("bnumber") & ""), "0000000000")
                    If Not bills.ContainsKey(key) Then
                        bills(key) = New Object() {r("bnumber"), r("bkind"), r("bdate"), r("acount"), 0D}
                    End If
                    bills(key)(4) = bills(key)(4) + Val(r("profit") & "") - Val(r("discount") & "")
                Next
            Next
            DataGridView1.Rows.Clear()
            Dim tot As Decimal = 0
            For Each b As Object() In bills.Values
                DataGridView1.Rows.Add(b)
                tot = tot + b(4)
            Next
            Label4.Text = tot
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7321")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
