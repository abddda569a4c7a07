' Runs a lookup panel over the drarador025 table so a user can pick a record for the grid row held
' in mow_data1_row. Typing in TextBox10 queries rows whose taa440 is '1' and whose taa01, taa02 or
' taa04 contains the text, then lists them in ListView1. Enter or a double-click on the list hands
' off to Button1_Click. Escape or Button2 closes the panel, blanks that grid row's Column1 and
' Column2, and returns focus to the grid.
#Region "Imports"
Imports System.Data.SqlClient
#End Region

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

#Region "Variables Locales System"
#End Region
    Private Sub TextBox10_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox10.TextChanged
        Try
            ' The list is cleared before the visibility check, so text typed while Panel3 is
            ' hidden leaves the list empty.
            ListView1.Items.Clear()
            If Panel3.Visible Then
                Dim Char_left = TextBox10.Text.Trim
                If Char_left = "" Then Exit Sub
                ' AND binds tighter than OR, so each of the three LIKE tests carries its own
                ' taa440 = '1' condition.
                strsql11 = "select * from drarador025 where taa01 like @search and taa440 = '1' or taa02 like @search and taa440 = '1' or taa04 like @search and taa440 = '1'"
                data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                data_adapter11.SelectCommand.Parameters.AddWithValue("@search", "%" & Char_left & "%")
                data_set11 = New DataSet
                data_adapter11.Fill(data_set11)
                ' With zero rows kk11 is -1 and the loop body never runs.
                kk11 = data_set11.Tables(0).Rows.Count - 1
                For lloopYY = 0 To kk11
                    data_row11 = data_set11.Tables(0).Rows(lloopYY)
                    ' The first column is a 1-based position, so the third result shows 3.
                    item = ListView1.Items.Add(lloopYY + 1)
                    item.SubItems.Add(data_row11.Item("taa01"))
                    item.SubItems.Add(data_row11.Item("taa02"))
                    item.SubItems.Add(data_row11.Item("taa04"))
                Next
                ' After the refill, the caret is put back at the end of the text so typing can
                ' continue.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2131")
        End Try
    End Sub
    Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs)
        TextBox10_TextChanged(sender, e)
    End Sub
    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Button1_Click(sender, e)
    End Sub
    Private Sub ListView1_Enter(sender As System.Object, e As System.EventArgs) Handles ListView1.Enter
        ' The first item is selected only when the list has at least one item.
        If ListView1.Items.Count - 1 >= 0 Then
            ListView1.Select()
            ListView1.Items(0).Selected = True
            ListView1.Focus()
        End If
    End Sub
    Private Sub ListView1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            Button2_Click(sender, e)
        End If
    End Sub
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
        CheckBox2.Checked = False
        lap1 = 0
        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = ""
        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = ""
        DataGridView1.Enabled = True
        DataGridView1.Select()
        DataGridView1.Focus()
        TextBox10.Text = ""
        ' Column2 wins when both columns are visible; if neither is visible, the current cell
        ' stays as it was.
        If Not Column1.Visible And Column2.Visible Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        ElseIf Not Column2.Visible And Column1.Visible Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column1")
        ElseIf Column2.Visible And Column1.Visible Then
            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column2")
        End If
        ListView1.Items.Clear()
    End Sub
End Class
