' Handles clicks and a combo-box change on the form. One label reuses Button2's handler. Another
' fills ListBox2 with acom from treetable rows where cchek <> 2. Picking a value in ComboBox2
' writes that value, plus an sname1 looked up in stores1, into DataGridView1 rows. Queries run
' through CSUD, and any exception appears as a message box with a code.
Imports System.Data.SqlClient

Partial Public Class Form217
    Inherits System.Windows.Forms.Form

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        ' Runs exactly what Button2 does, passing on the label's own sender and event args.
        Call Button2_Click(sender, e)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Try
            Dim strSQL As String

            Dim DS As New DataSet
            Dim DR As DataRow

            ListBox2.Items.Clear()
            Dim sname5 = TextBox2.Text.Trim

            ListBox2.Visible = True
            ListBox2.BringToFront()

            ' Rows are sorted by aname even though acom is what gets listed, so the list order
            ' follows aname.
            strSQL = "select * from treetable where cchek <> 2 order by aname asc"

            Dim DA As New SqlDataAdapter(strSQL, CSUD)

            DS = New DataSet
            DA.Fill(DS)

            For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                DR = DS.Tables(0).Rows(i)

                With Me
                    ListBox2.Items.Add(DR("acom"))
                End With
            Next

            ListBox2.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5440")
        End Try
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            Call lap_datagridveiw1()
            If Column11.Visible = False And Column18.Visible = False Then
                ' Runs only when both columns are hidden, covering rows 0 through cr11 inclusive,
                ' so cr11 must be a valid row index.
                For i As Integer = CInt("0") To cr11
                    DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                    ' The query and its parameter are the same on every pass, so every row gets
                    ' the same sname1.
                    strSQL2 = "select * from stores1 where sname = @sname order by sdef asc"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", ComboBox2.Text)

                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)

                    ' If several stores1 rows share the name, the last row (highest sdef) wins.
                    ' With no match, Column18 keeps its old value.
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 >= 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        DataGridView1.Rows(i).Cells("Column18").Value = data_row2("sname1")

                    End If
                Next
            End If

        Catch ex As Exception

            MsgBox(ex.Message, vbExclamation, "DorroRio - A5066")

        End Try
    End Sub
End Class
