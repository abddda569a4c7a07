' Ticks or clears the first cell of each DataGridView2 row to match CheckBox2, and looks up a
' balance into sa12 for the account in TextBox2. Jardd1 reads a table name from the one treetable1
' row matching t1, then reads that table's rows for the account.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.String
Imports DevComponents.DotNetBar


Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Call Lap_datagridveiw2()

        ' The loop runs from 0 to dr12 inclusive, so dr12 must be the last row index; a larger
        ' value makes Rows(k) throw.
        For k As Integer = 0 To dr12
            If CheckBox2.Checked = True Then
                DataGridView2.Rows(k).Cells(0).Value = True
            Else
                DataGridView2.Rows(k).Cells(0).Value = False
            End If

        Next

    End Sub

    Sub Jardd1(t1 As String)
        Try
            strSQL30 = "select * from treetable1 where mnumber = @mnumber "
            data_adapter30 = New SqlDataAdapter(strSQL30, CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@mnumber", If(t1, ""))
            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            ' kk30 is the last row index, so this branch runs only when exactly one tree row
            ' matches; with none or several, sa12 is set to zero.
            If kk30 = "0" Then
                data_row30 = data_set30.Tables(0).Rows(kk30)
                name2 = data_row30("mcom")
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                Dim t11 As String = TextBox2.Text.Trim
                ' Table names cannot be SQL parameters, so name2 is joined into the query text.
                query3 = "select * from " & name2 & " where acount = @acount order by bdate,orderz "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", t11)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                da3 = data_set3.Tables(0).Rows.Count - 1
                If da3 >= 0 Then
                    ' Rows are sorted by bdate then orderz, so the last row is the latest entry
                    ' and its lpay becomes sa12.
                    data_row3 = data_set3.Tables(0).Rows(da3)
                    sa12 = CDbl(data_row3("lpay"))
                Else
                    sa12 = "0"
                End If

            Else
                sa12 = "0"
            End If
        Catch ex As Exception
            ' On any failure sa12 keeps its earlier value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4124")
            Exit Sub
        End Try
    End Sub


End Class
