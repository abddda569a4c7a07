' Backs a grid-entry form with two database lookups that use the connection CSUD and reuse
' form-level adapter, dataset and row fields. Button2_Click closes the entry panel, blanks the row
' indexed by mow_data1_row and returns focus to a visible column of that row. Location_i reads
' bshow5 for a pair of keys, and Get_bayan1 loads sum2 and amo3 of the earliest matching bill into
' bbb103 and qqq103.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim strSQL40 As String
    Dim strSQL38 As String
    Dim data_adapter40 As SqlDataAdapter
    Dim data_adapter38 As SqlDataAdapter
    Dim data_row40 As DataRow
    Dim data_row38 As DataRow
    Dim kk40 As Integer
    Dim kk38 As Integer
    Dim lap1 As Integer
    Dim mow_data1_row As Integer
    Dim amo3 As Decimal
    Dim bbb103 As String
    Dim qqq103 As String

    ''' <summary>
    ''' Hides the entry panel and empties both cells of row mow_data1_row. If that index is not a
    ''' valid row, the Catch reports the error and only re-enables the grid and clears TextBox10.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Panel3.Visible = False
            CheckBox2.Checked = False
            lap1 = CInt("0")
            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
            DataGridView1.Enabled = True
            DataGridView1.Select()
            TextBox10.Text = ""
            ' Focus goes to Column2 whenever it is visible, otherwise to Column1; when both
            ' columns are hidden the current cell is left unchanged.
            If Not Column1.Visible And Column2.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
            ElseIf Not Column2.Visible And Column1.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
            ElseIf Column2.Visible And Column1.Visible Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
            End If
        Catch x As Exception
            DataGridView1.Enabled = True
            TextBox10.Text = ""
            MsgBox(x.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns bshow5 of the last matching row; with three matches kk38 is 2 and Rows(2) is read.
    ''' With no match, or after an error, the result is never assigned, so the caller gets Nothing.
    ''' </summary>
    Function Location_i(ByVal t1 As String, ByVal t2 As String)
        Try
            Dim tx1y1 As String
            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlDataAdapter(strSQL38, CSUD)
            ' A null key is sent as an empty string.
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet()
            data_adapter38.Fill(data_set38)
            kk38 = data_set38.Tables(0).Rows.Count() - 1
            If kk38 >= 0 Then
                data_row38 = data_set38.Tables(0).Rows(kk38)
                tx1y1 = data_row38.Item("bshow5")
                Location_i = tx1y1
            End If
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - A4325")
        End Try
    End Function

    Sub Get_bayan1(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so a row qualifies when amo1 equals @t1 and either sum2
            ' or amo3 is non-empty; TOP 1 with the ORDER BY keeps the earliest by bdate, then
            ' bnumber.
            strSQL40 = "select top 1 * from bill where amo1 = @t1 and sum2 <> '' or amo1 = @t1 and amo3 <> '' order by bdate,bnumber "
            data_adapter40 = New SqlDataAdapter(strSQL40, CSUD)
            data_adapter40.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set40 = New DataSet()
            data_adapter40.Fill(data_set40)
            ' Because of TOP 1, kk40 can only be 0 or -1 here.
            kk40 = data_set40.Tables(0).Rows.Count - 1
            If kk40 >= 0 Then
                data_row40 = data_set40.Tables(0).Rows(kk40)
                bbb103 = data_row40.Item("sum2")
                qqq103 = data_row40.Item("amo3")
            Else
                bbb103 = ""
                qqq103 = ""
            End If
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - A4387")
        End Try
    End Sub
End Class
