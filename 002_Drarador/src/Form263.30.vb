' Keeps a data grid's rows in step with the unit chosen in each row: when column 12 of the current
' row changes, the handler re-prices that row, swaps its code for the one stored for that unit in
' treetable1, and then calls Infooo for the row. The fields wd1 and wd2 carry the earlier and new
' unit between calls, and d_price is read right after Get_price_un runs. Pressing Delete asks for
' confirmation, and a toolbar button prints the grid.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim wd1, wd2, wd3 As String
    Dim d_price As Decimal


    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Dim mosh As String
        Dim br1 As String
        Try
            ' The dirty-state event fires before the new value is committed, so committing here
            ' lets the cells read below hold the new choice.
            Me.DataGridView1.EndEdit()
            Dim xd As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim mn_ As Integer = CInt(DataGridView1.CurrentRow.Index.ToString)

            If xd = 12 Then
                Try
                    wd2 = DataGridView1.Rows(mn_).Cells("Column4").Value.ToString
                    mosh = DataGridView1.Rows(mn_).Cells("Column2").Value
                    br1 = DataGridView1.Rows(mn_).Cells("Column1").Value
                Catch ex As Exception
                    ' A failed read leaves wd2 empty, which skips the re-pricing below.
                    wd2 = ""
                End Try
            Else
                wd2 = ""
            End If
            ' Runs only when the unit truly changed; wd1 is then updated so the same value does
            ' not trigger again.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Get_price_un(mosh, Me.TextBox2.Text.Trim,
                             Me.ComboBox6.Text, wd2, br1,
                             DataGridView1.Rows(mn_).Cells("Column19").Value.ToString, mn_)
                ' The price is formatted with countn and parsed back, so the cell gets the value
                ' as that format rounds it.
                DataGridView1.Rows(mn_).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                wd3 = Brcod(mosh, wd2)
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(mn_).Cells("Column1").Value = wd3
                End If
                Infooo(mn_)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub

    Function Brcod(ByVal t1 As String, ByVal t2 As String)
        Dim io2 As String
        Try
            ' AND binds tighter than OR, so each mchek value (1, 4 or 5) is paired with the same
            ' name.
            Me.strSQL1 = "select * from treetable1 where mchek = '1' and mname = @mname or mchek = 4 and mname = @mname or mchek = 5 and mname = @mname "
            Me.data_adapter1 = New SqlDataAdapter(Me.strSQL1, CSUD)
            Me.data_adapter1.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            Me.data_set1 = New DataSet
            Me.data_adapter1.Fill(Me.data_set1)
            kk1 = Me.data_set1.Tables(0).Rows.Count - 1
            ' Only an exact single match picks a code; with zero or several rows io2 stays
            ' Nothing, which the caller checks for.
            If kk1 = "0" Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Unit 1 maps to mnumber; units 2 and 3 map to trem10 and trem11, falling back to
                ' mnumber when those are empty, e.g. unit 2 with an empty trem10 gives mnumber.
                If t2 = data_row1("unite1") Then
                    io2 = data_row1("mnumber")
                ElseIf t2 = data_row1("unite2") Then
                    io2 = data_row1("trem10")
                    If io2 = "" Then
                        io2 = data_row1("mnumber")
                    End If
                ElseIf t2 = data_row1("unite3") Then
                    io2 = data_row1("trem11")
                    If io2 = "" Then
                        io2 = data_row1("mnumber")
                    End If
                Else
                    io2 = data_row1("mnumber")
                End If
            End If
            Return io2
        Catch ex As Exception
            ' After an error the function ends without a Return and so yields Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try
    End Function

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim msg, title As String
                Dim style As MessageBoxButtons
                Dim response As DialogResult
                title = "Confirm"
                msg = "really delete row?"
                style = MessageBoxButtons.OKCancel
                response = MessageBox.Show(msg, title, style)
                If response = DialogResult.Cancel Then
                    ' Marking the key handled on Cancel keeps the grid from removing the row.
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub


End Class
