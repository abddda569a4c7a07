' Lists the rows of user_gaid sorted by uname in ListView1 with a running number, name and rank,
' and reacts to selection by showing the chosen name in Label6 and passing it to lode_az. nmv
' holds the current selection and old_nmv the last name loaded, so a plain selection change
' reloads only when the name differs, while a double click always reloads. lode_st1 decides
' whether ComboBox4 warns on a status change.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    Public Sub load_view()
        Try
            ListView1.Items.Clear()
            strSQL = ("select * from user_gaid order by uname")
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' The loop runs from 0 to Count - 1, so an empty result gives kk = -1 and adds no
            ' rows; the first row is numbered 1.
            For i = "0" To kk
                data_row = data_set.Tables(0).Rows(i)
                nnamm = data_row.Item("uname")
                drajj = data_row.Item("urank")
                item = ListView1.Items.Add(i + 1)
                item.SubItems.Add(nnamm)
                item.SubItems.Add(drajj)
            Next
            Dim kc As Integer
            kc = "1"
            Try
                ' kc toggles between 1 and 2 to shade alternate rows: rows 0, 2 and 4 get
                ' LightSkyBlue, rows 1 and 3 get White.
                For n As Integer = "0" To ListView1.Items.Count - 1
                    If kc = "1" Then
                        ListView1.Items(n).BackColor = Color.LightSkyBlue
                        kc = 2
                    ElseIf kc = 2 Then
                        ListView1.Items(n).BackColor = Color.White
                        kc = "1"
                    End If
                Next
                kc = "1"
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1934")
        End Try
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            ' A value of 5 in lode_st1 skips the warning for one change only, because Finally
            ' resets it to 1 and later changes warn again.
            If lode_st1 <> 5 Then
                If ComboBox4.Text = "مجمد" Or ComboBox4.Text = "مستقيل" Then
                    MsgBox("لن يستطيع هذا المستخدم الدخول للملف في المرة القادمة هل انت متأكد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5210")
        Finally
            lode_st1 = "1"
        End Try
    End Sub
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            ' With several items selected, nmv ends as the name of the last one; with none
            ' selected, it keeps its previous value.
            For Each it As ListViewItem In ListView1.SelectedItems
                nmv = it.SubItems(1).Text.Trim
            Next
            Label6.Text = nmv
            lode_az(nmv)
            old_nmv = nmv
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1935")
        End Try
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            For Each it As ListViewItem In ListView1.SelectedItems
                nmv = it.SubItems(1).Text.Trim
            Next
            Label6.Text = nmv
            If Not old_nmv = nmv Then
                lode_az(nmv)
            End If
            old_nmv = nmv
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1935")
        End Try
    End Sub
End Class
