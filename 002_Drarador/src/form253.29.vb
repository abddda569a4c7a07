' Re-prices a grid row when its unit is changed in column 12, and looks up a row-specific number
' for that unit from treetable1. The cell-dirty handler commits the edit and compares the new unit
' (wd2) with the stored one (wd1). When they differ it calls Get_price_un, writes the rounded
' price and the Brcod result into the row, and then calls Infooo. The Delete key asks for
' confirmation, and a toolbar button prints the grid.
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Data.Common
Imports JbsaPrintDataGridView

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim wd1, wd2, wd3 As String

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Dim w1 As String
        Dim w2 As String
        Try
            ' Commits the pending edit first, so the cell values read below already hold the newly
            ' chosen unit.
            DataGridView1.EndEdit()
            Dim f1 As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim f2 As Integer = DataGridView1.CurrentRow.Index.ToString
            ' Only column index 12 triggers a recalculation; any other column clears wd2, so the
            ' check below is skipped.
            If f1 = 12 Then
                Try
                    wd2 = DataGridView1.Rows(f2).Cells("Column4").Value.ToString
                    w1 = DataGridView1.Rows(f2).Cells("Column2").Value
                    w2 = DataGridView1.Rows(f2).Cells("Column1").Value
                Catch ex As Exception
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            ' Recalculation needs a recorded previous unit that differs from the new one, and both
            ' must be non-empty.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Call Get_price_un(w1, TextBox2.Text.Trim, ComboBox6.Text, wd2, w2, DataGridView1.Rows(f2).Cells("Column19").Value.ToString, f2)
                ' The price is formatted with countn and converted back to Double, which stores
                ' the displayed precision.
                DataGridView1.Rows(f2).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = Brcod(w1, wd2)
                ' Brcod returns Nothing unless it found exactly one match, so Column1 keeps its
                ' old value in that case.
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(f2).Cells("Column1").Value = wd3
                End If
                Call Infooo(f2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub
    Public Function Brcod(ByVal t1 As String, ByVal t2 As String)
        Try
            strSQL1 = "select * from treetable1 where mchek = '1' and mname = @mname or mchek = 4 and mname = @mname or mchek = 5 and mname = @mname "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim jobn As String
            ' kk1 is the row count minus one, so 0 means exactly one matching row; with zero or
            ' several rows jobn stays Nothing.
            If kk1 = "0" Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                If t2 = data_row1("unite1") Then
                    jobn = data_row1("mnumber")
                ElseIf t2 = data_row1("unite2") Then
                    jobn = data_row1("trem10").ToString
                    If jobn = "" Then jobn = data_row1("mnumber")
                ElseIf t2 = data_row1("unite3") Then
                    jobn = data_row1("trem11").ToString
                    If jobn = "" Then jobn = data_row1("mnumber")
                Else
                    jobn = data_row1("mnumber")
                End If

            End If
            Return jobn
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try
    End Function


    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim i As DialogResult
                Dim s As String = "Confirm"
                Dim message As String = "really delete row?"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel
                i = MessageBox.Show(message, s, buttons)
                ' Marking the key as handled on Cancel stops the grid from deleting the row.
                If i = Windows.Forms.DialogResult.Cancel Then
                    e.Handled = True
                End If
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub
End Class
