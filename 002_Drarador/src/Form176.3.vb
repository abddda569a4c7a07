' Re-saves each bill3 row with bill45 '1' and an empty bill31, in bdate then bnumber order, by
' loading it into the form and firing the form's save button. Shared fields hold the query state,
' and msg1_103 is 5 during saves and "1" afterwards.
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

    End Sub
    Private Sub ToolStripMenuItem25_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        Try
            Try
                '------------------
                strSQL41 = "select * from bill3 where bill45 = '1' and bill31='' order by bdate,bnumber"
                data_adapter41 = New SqlDataAdapter(strSQL41, CSUD)
                data_set41 = New DataSet
                data_adapter41.Fill(data_set41)
                ' kk41 is the last row index, so with no rows it is -1, the loop is skipped and
                ' only the completion message shows.
                kk41 = data_set41.Tables(0).Rows.Count - 1
                For c As Integer = "0" To kk41
                    data_row41 = data_set41.Tables(0).Rows(c)
                    ToolStripComboBox2.Text = data_row41("bill40") ' العملة
                    ToolStripTextBox1.Text = data_row41("bnumber") ' فاتورة رقم
                    ' The currency box is set before this Leave handler runs on the new bill
                    ' number.
                    ToolStripTextBox1_Leave(sender, e)
                    If ComboBox1.Text = "بطاقة" Then
                        TextBox6.Text = 0
                        TextBox17_TextChanged(sender, e) ' طريقة الدفع
                    End If
                    msg1_103 = 5
                    ToolStripButton2_Click(sender, e)

                    Sppr(c, kk41)
                    ProgressBar1.Value = ppr
                Next

                ProgressBar1.Value = "0"
                MsgBox("تمت عملية تعديل كل الفواتير", vbInformation + vbMsgBoxRight, "تنبيه")
                '--------------------------------------
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Suite - A4388")
            Finally
                ' An exception on any row ends the whole loop there, but msg1_103 is still reset.
                msg1_103 = "1"
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Orion Suite - A5408")
        End Try
    End Sub
End Class
