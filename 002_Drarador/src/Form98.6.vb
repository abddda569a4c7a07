Imports System.Data.SqlClient

Partial Public Class Form98
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Search panel GroupBox2 (frame Label26): Label23 takes the chosen account as ListBox1 does;
    ''' Label24 opens the new-account box GroupBox7.
    ''' </summary>
    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Label26_MouseMove(sender, Nothing)
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        Label26_MouseMove(sender, Nothing)
        GroupBox2.Visible = False
        DataGrid1.Enabled = True
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        Button3.Select()
    End Sub

    ''' <summary>
    ''' OK of the new-account box GroupBox7: the account is added in the chart of accounts
    ''' (Label20, as MenuItem3).
    ''' </summary>
    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Label45_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
        Label20_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the chart of accounts (Form113) to add the account; the search list is filled again
    ''' afterwards so the new account can be taken.
    ''' </summary>
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        Label22_MouseMove(sender, Nothing)
        Dim frm As New Form113
        frm.ShowDialog()
        TextBox5_TextChanged(sender, e)
    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        Label22_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
    End Sub

    ''' <summary>
    ''' GroupBox6 (frame Label41), shown by Label11: Label38 stores the changes. As Label55 does for
    ''' a delete, an unbalanced entry shows GroupBox8 and nothing is touched, as does one whose
    ''' differences (Label8, Label9) Label34 would stop at; otherwise the stored opening rows are
    ''' removed and Label34 writes the grid again. An amount cell left empty (bon5 / bon6, which Form20
    ''' does not write) is set to 0 first, as the grid sets a cell it passes, so that Label34 can write
    ''' every row it removed.
    ''' </summary>
    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Try
            Label41_MouseMove(sender, Nothing)
            GroupBox6.Visible = False
            lap_datagrid1()
            c = 0
            d = 0
            For i = 0 To cr11
                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next i
            If c <> d Or (c = 0 And d = 0) Or Label9.Text <> 0 Or Label8.Text <> 0 Then
                GroupBox8.Visible = True
                GroupBox8.BringToFront()
                Button2.Select()
                Exit Sub
            End If
            For i = 0 To lin
                If DataGrid1.Item(i, 0).ToString.Trim = "" Then DataGrid1.Item(i, 0) = 0
                If DataGrid1.Item(i, 1).ToString.Trim = "" Then DataGrid1.Item(i, 1) = 0
            Next i
            Dim hh As String
            For k As Integer = 0 To ListBox4.Items.Count - 1
                hh = Modify_table(ListBox4.Items.Item(k))
                hh = Modify_table(hh)
                hh = Modify_table(hh)
                delet_record(hh, "bnumber", 0, "افتتاحي")
            Next
            delet_record("bond1", "bnumber", 0, "افتتاحي")
            delet_record("bond1", "bnumber", Modify_num(0), "افتتاحي")
            delet_record2("daily", "افتتاحي")
            Label34_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2851")
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the changes unstored: closes GroupBox6 and loads the stored entry again. The load adds
    ''' the bindings of ComboBox5 and TextBox6 without clearing them first, so they are cleared here.
    ''' </summary>
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click
        Label41_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        ComboBox5.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        Form98_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Lists the accounts whose name holds the text of TextBox4 under it in ListBox2 (PictureBox2
    ''' runs it too).
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim dc As New DataSet
            ListBox2.Items.Clear()
            Dim ds1 As New SqlDataAdapter("select * from treetable where acom like @acom AND cchek <> 2 order by aname asc", CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & TextBox4.Text.Trim & "%")
            ds1.Fill(dc)
            For k As Integer = 0 To dc.Tables(0).Rows.Count - 1
                ListBox2.Items.Add(dc.Tables(0).Rows(k).Item("acom"))
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub
End Class
