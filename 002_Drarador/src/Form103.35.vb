' Lets the user pick a row from a searchable grid shown in a panel, and looks up related records
' in SQL Server through parameterized queries on CSUD. Three radio buttons choose a search mode.
' The mode is saved to the per-user settings store and kept in serch1, and every mode change,
' Enter or text edit in TextBox10 passes control to Process4_Exited. In DataGridView2, Enter or a
' double-click ticks the first cell of the chosen row and calls Button1_Click, while Escape in the
' grid or in TextBox10 calls Button2_Click. While Form_Load103 is 1, the radio handlers return at
' once, so they neither save nor search.
Imports System.Data.SqlClient
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Query text, adapter, data set and row of the last fill made by Inport_tabeea; each call
    ''' replaces them.
    ''' </summary>
    Dim strSQL20, strSQL5 As String
    Dim data_adapter5 As SqlDataAdapter
    Dim data_set5 As DataSet
    Dim data_row5 As DataRow
    ''' <summary>
    ''' Index of the last row in data_set5, so it is -1 when the query returns nothing.
    ''' </summary>
    Dim kk5 As Integer
    ''' <summary>
    ''' Current search mode, 1 to 3, matching the radio button last seen checked; it is assigned
    ''' from strings and converted to Integer.
    ''' </summary>
    Dim serch1 As Integer
    ''' <summary>
    ''' Result of Inport_tabeea: trem24 of the last matching row, or an empty string when no row
    ''' matches.
    ''' </summary>
    Dim txt_62 As String
    ''' <summary>
    ''' Guard flag; while it equals 1 the three radio handlers exit without saving or searching.
    ''' </summary>
    Dim Form_Load103 As Integer

    ''' <summary>
    ''' The three radio handlers share one body and read all three buttons rather than the sender,
    ''' so whichever button is checked decides the mode. Changing the selection can raise
    ''' CheckedChanged on both the button turned off and the one turned on, so Process4_Exited may
    ''' run twice for one click with the same saved value.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked Then
            ' The mode persists per user under Drarador/ranom/flat55 as "1", "2" or "3".
            SaveSetting("Drarador", "ranom", "flat55", "1")
            serch1 = "1"

        ElseIf RadioButton7.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "2")
            serch1 = "2"

        ElseIf RadioButton8.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "3")
            serch1 = "3"
        End If
        Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Same body as RadioButton6_CheckedChanged, with the same rules.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "1")
            serch1 = "1"

        ElseIf RadioButton7.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "2")
            serch1 = "2"

        ElseIf RadioButton8.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "3")
            serch1 = "3"
        End If
        Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Same body as RadioButton6_CheckedChanged, with the same rules.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "1")
            serch1 = "1"

        ElseIf RadioButton7.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "2")
            serch1 = "2"

        ElseIf RadioButton8.Checked Then
            SaveSetting("Drarador", "ranom", "flat55", "3")
            serch1 = "3"
        End If
        Process4_Exited(sender, e)

    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Chr(13) is Enter and Chr(27) is Escape.
        If e.KeyChar = Chr(13) Then
            Process4_Exited(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' Process4_Exited runs on each keystroke that changes the text, as well as on Enter.
        Process4_Exited(sender, e)
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        ' Down arrow moves focus from the text box into the grid so the rows can be walked with
        ' the keyboard.
        If e.KeyCode = Keys.Down Then
            DataGridView2.Select()
            DataGridView2.Focus()
        End If

    End Sub

    Private Sub DataGridView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim rr As Integer
            Try
                ' With no current row, CurrentRow is Nothing and this throws, so the first row
                ' (index 0) is used instead.
                rr = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                rr = "0"
            End Try
            ' Column 0 is set to True to mark the chosen row before Button1_Click acts on it; any
            ' error here or in that call is swallowed by the outer Try without a message.
            DataGridView2.Rows(rr).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Row index captured on KeyDown for Enter, or -1 when the grid had no current row.
    ''' </summary>
    Private enterRow103 As Integer = -1
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            enterRow103 = If(DataGridView2.CurrentRow Is Nothing, -1, DataGridView2.CurrentRow.Index)
        End If
    End Sub
    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try

            If e.KeyChar = Chr(13) Then
                Dim rr As Integer
                Try
                    ' Enter takes the row that was current when it went down (KeyDown), before
                    ' the grid moved on; on the last or only row the grid does not move.
                    rr = If(enterRow103 >= 0, enterRow103, DataGridView2.CurrentRow.Index)
                Catch ex As Exception
                    ' Falls back to row 0 when the grid has no current row.
                    rr = "0"
                End Try
                DataGridView2.Rows(rr).Cells(0).Value = True
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                Button2_Click(sender, e)
            Else
                ' Any other key sends focus back to TextBox10 with the caret at the end, so typing
                ' carries on from the grid into the search text.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub

    Sub Inport_tabeea(t1 As String)
        Try
            ' AND binds tighter than OR, so a row matches when mchek is 1, 4, 5 or 6 and trem2
            ' contains t1. Rows come back in ascending mfraction order.
            strSQL5 = "select * from treetable1 where mchek = '1' and trem2 like @t1 or mchek = 4 and trem2 like @t1 or mchek = 5 and trem2 like @t1 or mchek = 6 and trem2 like @t1 order by mfraction"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' The wildcards are added to the parameter value, not to the SQL text, so t1 is
            ' matched as a substring: "ab" becomes "%ab%".
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", "%" & t1 & "%")
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' Only the last row is read, which is the one with the highest mfraction; three
            ' matches give kk5 = 2 and Rows(2).
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5("trem24")
            Else
                txt_62 = ""
            End If
        Catch ex As Exception
            ' On error a message is shown and txt_62 keeps the value it had before the call.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub

    Private Sub Label67_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label67.Click
        ' Click and DoubleClick both copy TextBox19 into TextBox13; a double-click raises Click
        ' first, so the copy simply happens twice.
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub Label67_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label67.DoubleClick
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        Try
            ' Looks up an mklfa row by mklfa2 among rows with mklfa8 = 1. When several match, the
            ' last one returned wins, and both combo boxes are set from it so they stay paired.
            ' With no match, both are left unchanged.
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                ComboBox19.Text = data_row20("mklfa2")
                ComboBox20.Text = data_row20("mklfa10")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4222")
        End Try
    End Sub

    Private Sub ComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox20.SelectedIndexChanged
        Try
            ' The reverse lookup by mklfa10, which keeps ComboBox19 and ComboBox20 paired in the
            ' same way.
            strSQL20 = "select * from mklfa where mklfa10 = @mklfa10 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa10", ComboBox20.Text.Trim)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)
                ComboBox19.Text = data_row20("mklfa2")
                ComboBox20.Text = data_row20("mklfa10")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4223")
        End Try
    End Sub

    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click

        Lap_datagridveiw1()
        mow_data1_row = cr11 + 1
        Panel3.Visible = True
        Panel3.BringToFront()
        ' Centres Panel3 in the form: a form 600 high and a panel 200 high give Top = 300 - 100 =
        ' 200.
        Panel3.Top = Me.Height / 2 - (Panel3.Height / 2)
        Panel3.Left = Me.Width / 2 - (Panel3.Width / 2)
        Panel3.Select()
        TextBox10.Select()
        TextBox10.Focus()
        TextBox10.SelectionStart = TextBox10.Text.Length
        ' Caret goes to the end of the search text with nothing selected, so typing appends to it.
        TextBox10.SelectionLength = "0"
    End Sub

    Private Sub TextBox21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Val reads the leading number and ignores the rest, so "12abc" gives 12 and text with
            ' no leading digits gives 0.
            Tyt(Val(TextBox21.Text.Trim))
        End If
    End Sub

End Class
