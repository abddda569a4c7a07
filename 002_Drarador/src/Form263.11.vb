' Clears an edit panel and returns focus to a grid row, and looks up single values through
' parameterized queries. Location_i returns bshow5 from the last bshow3 row matching both keys,
' and Get_bayan1 loads sum2 and amo3 of the earliest matching bill into the bbb103 and qqq103
' fields for later use. Each routine shows any error in a message box instead of passing it on.
Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim strSQL40 As String
    Dim strSQL38 As String
    Dim data_adapter40 As SqlDataAdapter
    Dim data_adapter38 As SqlDataAdapter
    Dim data_row40 As DataRow
    Dim data_row38 As DataRow
    Dim kk40 As Integer
    Dim kk38 As Integer
    Dim lap1 As Integer
    ''' <summary>
    ''' Index of the grid row whose Column1 and Column2 cells Button2_Click clears and then selects
    ''' again, so it must point at an existing row.
    ''' </summary>
    Dim mow_data1_row As Integer
    Dim amo3 As Decimal
    Dim bbb103 As String
    Dim qqq103 As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Panel3.Visible = False
            CheckBox2.Checked = False
            lap1 = "0"
            DataGridView1.Rows(mow_data1_Row).Cells("Column2").Value = ""
            DataGridView1.Rows(mow_data1_Row).Cells("Column1").Value = ""
            DataGridView1.Enabled = True
            DataGridView1.Select()
            TextBox10.Text = ""

            ' Column2 wins whenever it is visible, and if neither column is visible the current
            ' cell is left unchanged.
            If Column1.Visible = False And Column2.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_Row).Cells("Column2")
            ElseIf Column2.Visible = False And Column1.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_Row).Cells("Column1")
            ElseIf Column2.Visible = True And Column1.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_Row).Cells("Column2")
            End If

        Catch ex As Exception
            DataGridView1.Enabled = True
            TextBox10.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Function Location_i(ByVal t1 As String, ByVal t2 As String)
        Try
            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlDataAdapter(strSQL38, CSUD)
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet
            data_adapter38.Fill(data_set38)
            ' kk38 is the index of the last returned row, or -1 when nothing matches, so with
            ' several matches the last one wins and with none the function returns Nothing.
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Location_i = data_row38("bshow5")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4325")
        End Try
    End Function

    Sub Get_bayan1(ByVal t1 As String)
        Try
            ' AND binds before OR, so this reads (amo1 = @t1 and sum2 <> '') or (amo1 = @t1 and
            ' amo3 <> ''), and ordering by bdate then bnumber makes top 1 the earliest such bill.
            strSQL40 = "select top 1 * from bill where amo1 = @t1 and sum2 <> '' or amo1 = @t1 and amo3 <> '' order by bdate,bnumber "
            data_adapter40 = New SqlDataAdapter(strSQL40, CSUD)
            data_adapter40.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set40 = New DataSet
            data_adapter40.Fill(data_set40)
            kk40 = data_set40.Tables(0).Rows.Count - 1
            If kk40 >= 0 Then
                data_row40 = data_set40.Tables(0).Rows(kk40)
                bbb103 = data_row40("sum2")
                qqq103 = data_row40("amo3")
            Else
                bbb103 = ""
                qqq103 = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4387")
        End Try
    End Sub
End Class
