Imports System.Data.SqlClient
''' <summary>
''' Maintenance calls board: the calls that Form211 logs in drarador46, by call date (taa02) or by a
''' name or company text. From the chosen call it opens the call (ff211_number, Form211), a new
''' maintenance report for it (ff208_number1, Form213) or its report log (ff208_number1, Form94).
''' </summary>
Public Class Form208
    Dim mnuColoring As New MenuColoring
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set1 As New DataSet
    Dim data_row1 As DataRow
    Dim strSQL1 As String

    Private Sub Form208_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ' The list starts from the first day of the financial year.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = Now
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7220")
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            strSQL1 = "select * from drarador46 where taa02 >= @strtdate and taa02 <= @enddate order by taa02,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@strtdate", Format(DateTimePicker1.Value, "yyyy/MM/dd"))
            data_adapter1.SelectCommand.Parameters.AddWithValue("@enddate", Format(DateTimePicker2.Value, "yyyy/MM/dd"))
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7221")
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            Dim dd As String = TextBox1.Text.Trim
            If dd.Length < 2 Then Exit Sub
            strSQL1 = "select * from drarador46 where taa04 like '%' + @dd + '%' or taa06 like '%' + @dd + '%' order by taa02,taa01"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@dd", dd)
            fill_grid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A7222")
        End Try
    End Sub

    Sub fill_grid()
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        DataGridView1.Rows.Clear()
        For i = 0 To data_set1.Tables(0).Rows.Count - 1
            data_row1 = data_set1.Tables(0).Rows(i)
            DataGridView1.Rows.Add(data_row1("taa01"), data_row1("taa02"), data_row1("taa04"), data_row1("taa06"), data_row1("taa07"), data_row1("taa03"))
        Next
        Label4.Text = data_set1.Tables(0).Rows.Count
    End Sub

    ''' <summary>
    ''' The call number of the selected row, or 0 when no call row is selected.
    ''' </summary>
    Function call_number() As Integer
        If DataGridView1.CurrentRow Is Nothing Then Return 0
        Return Val(DataGridView1.CurrentRow.Cells("Column1").Value & "")
    End Function

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' With ff211_number 0 Form211 starts a new call.
        ff211_number = 0
        Dim f As New Form211
        f.Show()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click, DataGridView1.DoubleClick
        ff211_number = call_number()
        If ff211_number = 0 Then Exit Sub
        Dim f As New Form211
        f.Show()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ff208_number1 = call_number()
        If ff208_number1 = 0 Then Exit Sub
        Dim f As New Form213
        f.Show()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ff208_number1 = call_number()
        If ff208_number1 = 0 Then Exit Sub
        Dim f As New Form94
        f.Show()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
End Class
