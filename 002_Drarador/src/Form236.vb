' Loads the purchase lines one of two ways. The date button and the search box each put a select
' on bill into data_adapter1, limited to the two purchase kinds. fill_grid then copies the lines
' into the grid and sums msum into Label4. Loading the form only sets the date range, so the grid
' stays empty until one of them runs.
Imports System.Data.SqlClient
''' <summary>
''' Detailed purchases review, the purchase side of the detailed daily sales report Form189: the
''' purchase invoice lines of the bill table (cash and credit purchases) between two dates, or whose
''' material or account holds the search text, line by line with their totals.
''' </summary>
Public Class Form236
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet

    Private Sub Form236_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7330")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' The ordering keeps each invoice's lines together in orderz order. The dates compare
            ' as zero-padded text.
            data_adapter1 = New SqlDataAdapter("select * from bill where (bkind = 'شراء نقدي' or bkind = 'شراء آجل') and bdate >= @strtdate and bdate <= @enddate order by bdate,bnumber,orderz", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7331")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim dd As String = TextBox1.Text.Trim
            ' Under two characters the grid and total keep their last values.
            If dd.Length < 2 Then Exit Sub
            ' This search ignores the dates. A line matches when its material or account contains
            ' the text, and any % or _ in it acts as a wildcard.
            data_adapter1 = New SqlDataAdapter("select * from bill where (bkind = 'شراء نقدي' or bkind = 'شراء آجل') and (material like '%' + @dd + '%' or acount like '%' + @dd + '%') order by bdate,bnumber,orderz", CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7332")
        End Try
    End Sub

    Sub fill_grid()
        ' A fresh DataSet stops Fill from adding to the previous result.
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        DataGridView1.Rows.Clear()
        Dim tot As Decimal = 0
        For Each r As DataRow In data_set1.Tables(0).Rows
            DataGridView1.Rows.Add(r("bdate"), r("bnumber"), r("bkind"), r("acount"), r("material"), r("unite"), r("amo"), r("ppu"), r("msum"), r("declaration"))
            ' Val reads the leading number, and a null msum becomes "" and adds 0. Lines of 12.5
            ' and 7.5 give a total of 20.
            tot = tot + Val(r("msum") & "")
        Next
        ' The total covers only the lines listed by the last query.
        Label4.Text = tot
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
