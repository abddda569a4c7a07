Imports System.Data.SqlClient
''' <summary>
''' Review of the agents' receipt vouchers: the receipt voucher lines of bond2 between two dates
''' (dedate) that carry an agent (bon11, the collector picked on the receipt voucher Form8), for one
''' agent or for all, with the total received.
''' </summary>
Public Class Form133
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet

    Private Sub Form133_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ' The agents are the employees marked agent = 1, as on the receipt voucher.
            data_adapter1 = New SqlDataAdapter("select * from employee where agent = 1", CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ComboBox1.Items.Add("")
            For Each r As DataRow In data_set1.Tables(0).Rows
                ComboBox1.Items.Add(r("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7340")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click, ComboBox1.SelectedIndexChanged
        Try
            Dim strSQL1 As String = "select * from bond2 where dedate >= @strtdate and dedate <= @enddate and bon11 <> ''"
            If ComboBox1.Text.Trim <> "" Then strSQL1 = strSQL1 & " and bon11 = @bon11"
            data_adapter1 = New SqlDataAdapter(strSQL1 & " order by dedate,bnumber", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bon11", ComboBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            DataGridView1.Rows.Clear()
            Dim tot As Decimal = 0
            For Each r As DataRow In data_set1.Tables(0).Rows
                ' Only the credit lines carry what was received from each account.
                If Val(r("credit") & "") <> 0 Then
                    DataGridView1.Rows.Add(r("bnumber"), r("dedate"), r("bon11"), r("acount"), r("credit"), r("declaration"))
                    tot = tot + Val(r("credit") & "")
                End If
            Next
            Label4.Text = tot
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7341")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
