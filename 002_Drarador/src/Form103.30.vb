' Refreshes a row's price and code when its unit changes in the Form103 item grid. An edit in
' column 12 reads the row's Column4 unit into wd2 and compares it with the shared wd1. On a real
' change, Get_price_un supplies the price through the shared d_price, and Brcod looks up the code
' in treetable1 by the row's Column2 value. The grid also asks for confirmation before the Delete
' key removes a row, and a toolbar button prints it.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column19 As DataGridViewComboBoxColumn

    Dim wd2 As String
    Dim wd3 As String

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Dim t1 As String
        Dim t2 As String
        Try
            ' Commits the pending edit first so the cell values read below already hold the new
            ' choice.
            DataGridView1.EndEdit()
            Dim cc As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim rr As Integer = DataGridView1.CurrentRow.Index.ToString
            If cc = 12 Then
                Try
                    wd2 = DataGridView1.Rows(rr).Cells("Column4").Value.ToString
                    t1 = DataGridView1.Rows(rr).Cells("Column2").Value
                    t2 = DataGridView1.Rows(rr).Cells("Column1").Value
                Catch ex As Exception
                    ' A missing cell value blanks wd2, which stops the refresh below.
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            ' Nothing happens unless wd1 and wd2 are both non-empty and differ. wd1 then takes the
            ' new unit, so a repeated event for the same unit does nothing.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Call Get_price_un(t1, TextBox2.Text.Trim, ComboBox6.Text, wd2, t2, DataGridView1.Rows(rr).Cells("Column19").Value.ToString, rr)
                DataGridView1.Rows(rr).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = Brcod(t1, wd2)
                ' Brcod gives Nothing when its lookup does not find exactly one row, and the
                ' existing code is then kept.
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(rr).Cells("Column1").Value = wd3
                End If
                Call Infooo(rr)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub

    Public Function Brcod(t1 As String, t2 As String)
        Try
            ' Matches rows for the given name whose mchek is 1, 4 or 5. AND binds tighter than OR,
            ' so each pair is one alternative.
            strSQL1 = "select * " & _
            "from treetable1 where mchek = '1' and mname = @mname " & _
            "or mchek = 4 and mname = @mname " & _
            "or mchek = 5 and mname = @mname "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, CObj(DBNull.Value)))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim wd4 As String
            ' kk1 is the last row index, so only a single match (kk1 = 0) selects a code. Zero or
            ' several rows leave wd4 as Nothing.
            If kk1 = "0" Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' The unit picks the code column: unite1 uses mnumber, unite2 uses trem10 and
                ' unite3 uses trem11, each falling back to mnumber when empty. An unmatched unit
                ' also gets mnumber.
                If t2 = data_row1("unite1") Then
                    wd4 = data_row1("mnumber")
                ElseIf t2 = data_row1("unite2") Then
                    wd4 = data_row1("trem10")
                    If wd4 = "" Then
                        wd4 = data_row1("mnumber")
                    End If
                ElseIf t2 = data_row1("unite3") Then
                    wd4 = data_row1("trem11")
                    If wd4 = "" Then
                        wd4 = data_row1("mnumber")
                    End If
                Else
                    wd4 = data_row1("mnumber")
                End If
            End If
            Brcod = wd4
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try
    End Function

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim msgboxResult As DialogResult
                msgboxResult = MessageBox.Show("really delete row?", "Confirm", MessageBoxButtons.OKCancel)
                ' Marking the key handled on Cancel keeps the grid from deleting the selected row.
                If msgboxResult = DialogResult.Cancel Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Call JbsaPrintDataGridView.PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub

End Class
