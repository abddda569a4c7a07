' Holds a cancel handler and two database lookups that share form-level query fields. The cancel
' handler hides Panel3, blanks both cells of the grid row at mow_data1_row and returns focus to
' that row. Location_i reads bshow5 from bshow3, and Get_bayan1 loads sum2 and amo3 from bill into
' bbb103 and qqq103.
Imports System.Data.SqlClient

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim strSQL40, strSQL38 As String
    Dim data_adapter40, data_adapter38 As SqlDataAdapter
    Dim data_set40, data_set38 As DataSet
    Dim data_row40, data_row38 As DataRow
    ''' <summary>
    ''' mow_data1_row is the grid row index that Button2_Click clears and refocuses, so it must be
    ''' set to a valid row before the button is clicked.
    ''' </summary>
    Dim kk40, kk38, lap1, mow_data1_row As Integer
    Dim amo3 As Decimal
    ''' <summary>
    ''' Get_bayan1 writes these, and they stay unchanged if its query throws.
    ''' </summary>
    Dim bbb103, qqq103 As String

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Panel3.Visible = False
            CheckBox2.Checked = False
            ' The string "0" is converted to the Integer 0.
            lap1 = "0"
            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
            DataGridView1.Enabled = True
            DataGridView1.Select()
            TextBox10.Text = ""
            ' When both columns are visible, Column2 wins. When neither is visible, the current
            ' cell is left unchanged.
            If Column1.Visible = False And Column2.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
            ElseIf Column2.Visible = False And Column1.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
            ElseIf Column2.Visible = True And Column1.Visible = True Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
            End If
        Catch ex As Exception
            DataGridView1.Enabled = True
            TextBox10.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Without a declared return type the result is Object. With no matching rows, or after an
    ''' error, it returns Nothing.
    ''' </summary>
    Function Location_i(ByVal t1 As String, ByVal t2 As String)
        Try
            strSQL38 = "select * from bshow3 where bshow1 = @t1 and bshow4 = @t2"
            data_adapter38 = New SqlDataAdapter(strSQL38, CSUD)
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_adapter38.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set38 = New DataSet
            data_adapter38.Fill(data_set38)
            kk38 = data_set38.Tables(0).Rows.Count - 1
            If kk38 >= 0 Then
                ' If several rows match, the value comes from the last one returned.
                data_row38 = data_set38.Tables(0).Rows(kk38)
                Location_i = data_row38("bshow5")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4325")
        End Try
    End Function

    Sub Get_bayan1(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so a row matches amo1 with a non-empty sum2 or with a
            ' non-empty amo3. Top 1 then keeps the earliest row by bdate and then bnumber.
            strSQL40 = "select top 1 * from bill where amo1 = @t1 and sum2 <> '' or amo1 = @t1 and amo3 <> '' order by bdate,bnumber "
            data_adapter40 = New SqlDataAdapter(strSQL40, CSUD)
            data_adapter40.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set40 = New DataSet
            data_adapter40.Fill(data_set40)
            ' kk40 is therefore 0 or -1.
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
