' Handles a search panel and two linked lookups on the form. The panel is opened from a menu item,
' which centres Panel3 and focuses TextBox10. Typing in TextBox10 or switching the search mode
' reruns Process4_Exited, and the mode is kept in serch1 and in the user's settings. Enter or a
' double-click in DataGridView2 ticks the first cell of a row and calls Button1_Click, while Esc
' calls Button2_Click. ComboBox19 and ComboBox20 each look up a row in mklfa by their own text and
' fill in both boxes, and Inport_tabeea pulls a single trem24 value from treetable1 into txt_62.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Private strSQL20 As String
    Private strSQL5 As String
    Private data_adapter5 As SqlClient.SqlDataAdapter
    Private data_row5 As DataRow
    Private kk5 As Integer

    Private txt_62 As String

    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' While Form_Load103 is 1 the handler does nothing, so setting these buttons from code at
        ' that point neither saves a mode nor reruns the search.
        If Form_Load103 = 1 Then Exit Sub
        ' All three radio handlers share this body, so the saved value follows whichever button is
        ' checked now, not the sender. The buttons are tested in the order 6, 7, 8 and the first
        ' checked one wins.
        If RadioButton6.Checked = True Then
            ' SaveSetting stores 1, 2 or 3 per user, under the application name "Drarador",
            ' section "ranom", key "flat55".
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Process4_Exited(sender, e)
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Process4_Exited(sender, e)
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If

        Process4_Exited(sender, e)
    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Because TextChanged already reruns the search on every edit, Enter reruns it again with
        ' the same text.
        If e.KeyChar = Chr(13) Then
            Process4_Exited(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Process4_Exited(sender, e)
    End Sub

    Private Sub TextBox10_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox10.KeyDown

        ' The Down arrow leaves the text box and moves focus into the results grid.
        If e.KeyCode = Keys.Down Then
            DataGridView2.Select()
            DataGridView2.Focus()

        End If
    End Sub

    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim d As Integer
            Try
                ' When CurrentRow is Nothing the exception sends d to row 0; the index text is
                ' turned back into an Integer by implicit conversion.
                d = DataGridView2.CurrentRow.Index.ToString
            Catch tt As Exception
                Dim ms As Exception = tt
                d = "0"
            End Try
            ' If the grid has no rows this throws, and the empty outer Catch swallows it, so the
            ' double-click silently does nothing.
            DataGridView2.Rows(d).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch EXC As Exception

        End Try
    End Sub

    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try

            If e.KeyChar = Chr(13) Then
                Dim d As Integer
                Try
                    ' This marks the row above CurrentRow. With a single row Enter does not
                    ' move, so an index of -1 takes row 0.
                    d = DataGridView2.CurrentRow.Index.ToString - 1
                    If d < 0 Then d = 0
                Catch tt As Exception
                    Dim ms As Exception = tt
                    d = "0"
                End Try
                ' The checkbox is ticked before Button1_Click runs, so that handler sees the row
                ' as selected.
                DataGridView2.Rows(d).Cells(0).Value = True
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then
                Button2_Click(sender, e)
            Else
                ' Any key other than Enter or Esc sends focus back to TextBox10 with the caret at
                ' the end of its text.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If

        Catch EXC As Exception
            MsgBox(EXC.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub

    Public Sub Inport_tabeea(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so this keeps rows whose mchek is 1, 4, 5 or 6 and whose
            ' trem2 contains t1. For example, t1 = "ab" becomes "%ab%" and matches "xaby", while
            ' an empty t1 matches every non-null trem2.
            strSQL5 = "select * from treetable1 where mchek = '1' and trem2 like @t1 or mchek = 4 and trem2 like @t1 or mchek = 5 and trem2 like @t1 or mchek = 6 and trem2 like @t1 order by mfraction"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", "%" & t1 & "%")
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' Rows are ordered by mfraction and the last index is taken, so txt_62 gets trem24
            ' from the match with the highest mfraction; with no match it becomes empty.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then

                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5.Item("trem24")
            Else
                txt_62 = ""
            End If
        Catch ex As Exception
            ' On failure txt_62 keeps its earlier value.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.MsgBoxSetForeground, "DorroRio - A4157")

        End Try

    End Sub

    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        ' Click and double-click both copy TextBox19 into TextBox13.
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub Label67_DoubleClick(sender As Object, e As EventArgs) Handles Label67.DoubleClick
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        Try
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            ' The trimmed text must equal mklfa2 exactly, and only rows with mklfa8 = 1 count;
            ' with several matches the last one returned is used.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)

                ' Writing both boxes may move ComboBox20's selection and so run its handler, which
                ' looks the row up the other way by mklfa10. With no match, neither box is
                ' changed.
                ComboBox19.Text = data_row20.Item("mklfa2")
                ComboBox20.Text = data_row20.Item("mklfa10")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.MsgBoxSetForeground, "DorroRio - A4222")

        End Try
    End Sub
    Private Sub ComboBox20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox20.SelectedIndexChanged
        Try
            strSQL20 = "select * from mklfa where mklfa10 = @mklfa10 and mklfa8 =1"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            ' This mirrors the ComboBox19 lookup but keys on mklfa10.
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa10", ComboBox20.Text.Trim)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)

                ComboBox19.Text = data_row20.Item("mklfa2")
                ComboBox20.Text = data_row20.Item("mklfa10")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxRtlReading + MsgBoxStyle.MsgBoxSetForeground, "DorroRio - A4223")

        End Try
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click

        ' The grid is reloaded before the panel is shown.
        Lap_datagridveiw1()
        mow_data1_row = cr11 + 1
        Panel3.Visible = True
        Panel3.BringToFront()
        ' The panel is centred on the form's outer size. For example, a form height of 600 and a
        ' panel height of 200 give Top = 300 - 100 = 200.
        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
        Panel3.Select()
        TextBox10.Select()
        TextBox10.Focus()
        TextBox10.SelectionStart = TextBox10.Text.Length
        ' The string "0" is converted to 0, so the caret sits at the end of the text with nothing
        ' selected.
        TextBox10.SelectionLength = "0"
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then


            ' Val reads only a leading number, so "12abc" passes 12 and "abc" passes 0.
            Tyt(Val(TextBox21.Text.Trim))
        End If
    End Sub
End Class
