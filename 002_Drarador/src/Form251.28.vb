' Re-prices a row of DataGridView1 after an edit in column 12, guards row deletion with a
' confirmation and prints the grid. The edit handler compares the row's new Column4 value with the
' form-level wd1. Only on a change does it call Get_price_un, write Column7, look up a code
' through Brcod and call Infooo for that row.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column4 value of the last edited row, or empty when the edit was outside column 12 or
    ''' reading failed.
    ''' </summary>
    Dim wd2 As String
    ''' <summary>
    ''' Code that Brcod returned for that row; it is Nothing when no single match was found.
    ''' </summary>
    Dim wd3 As String

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Dim h8 As String
        Dim h9 As String
        Try
            ' Commits the pending edit so the values read below already hold the new input.
            DataGridView1.EndEdit()
            Dim c1 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim j1 As Integer = DataGridView1.CurrentRow.Index.ToString
            If c1 = 12 Then

                Try
                    wd2 = DataGridView1.Rows(j1).Cells("Column4").Value.ToString
                    h8 = DataGridView1.Rows(j1).Cells("Column2").Value
                    h9 = DataGridView1.Rows(j1).Cells("Column1").Value
                Catch ex As Exception
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            ' Both values must be non-empty and differ, so picking the same value again leaves the
            ' row untouched; wd1 is updated first so the next edit is compared with this value.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Call Get_price_un(h8, TextBox2.Text.Trim, ComboBox6.Text, wd2, h9, DataGridView1.Rows(j1).Cells("Column19").Value.ToString, j1)

                ' d_price is formatted with countn and parsed back to Double before it is stored.
                DataGridView1.Rows(j1).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = Brcod(h8, wd2)
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(j1).Cells("Column1").Value = wd3
                End If
                Call Infooo(j1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub

    Public Function Brcod(ByVal t1 As String, ByVal t2 As String)
        Try

            Dim kk As String

            ' SQL AND binds tighter than OR, so each mchek alternative is paired with the same
            ' mname.
            strSQL1 = "select * from treetable1 where mchek = '1' and mname = @mname" &
            " or mchek = 4 and mname = @mname" &
            " or mchek = 5 and mname = @mname "
            data_adapter1 = New System.Data.SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index: 0 rows gives -1 and 2 rows give 1. Only exactly one match
            ' is used; otherwise kk stays Nothing and the caller keeps the old Column1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 = "0" Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' unite2 and unite3 take their codes from trem10 and trem11, falling back to
                ' mnumber when those are empty; unite1 or an unmatched unit yields mnumber.
                If t2 = data_row1("unite1") Then
                    kk = data_row1("mnumber")
                ElseIf t2 = data_row1("unite2") Then
                    kk = data_row1("trem10")
                    If kk = "" Then kk = data_row1("mnumber")
                ElseIf t2 = data_row1("unite3") Then
                    kk = data_row1("trem11")
                    If kk = "" Then kk = data_row1("mnumber")
                Else

                    kk = data_row1("mnumber")
                End If

            End If
            Return kk
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try
    End Function

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim caption As String = "Confirm"
                Dim message As String = "really delete row?"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel
                Dim response As DialogResult

                response = MessageBox.Show(message, caption, buttons)
                ' Marking the key handled stops the grid's own Delete processing; on OK the key
                ' passes through and the grid deletes as usual.
                If response = DialogResult.Cancel Then
                    e.Handled = True
                    Exit Sub
                End If
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        ' Hands the whole grid to the PrintJbsaDataGridView printing routine.
        PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub
End Class
