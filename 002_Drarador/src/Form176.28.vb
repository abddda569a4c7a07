' These are event handlers for a search form. Typing in TextBox10, pressing Enter there, or
' switching between the three radio buttons all end in Process4_Exited. The radio buttons also
' store the chosen search mode in the user settings and in serch1. In the grid, Enter marks a row
' and calls Button1_Click, and Escape calls Button2_Click. The lookup routines fill the shared
' adapter, data set and row fields, then copy values from the last returned row into variables or
' combo boxes.
Imports System.Data.SqlClient
Partial Public Class Form176
    Inherits System.Windows.Forms.Form


    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        ' bas764 is compared as a string, so only the exact text "0" picks qr02; any other value,
        ' including an empty string, goes to qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()

        End If
    End Sub
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        ' TextChanged already calls Process4_Exited on every edit, so Enter repeats that call on
        ' text that has not changed.
        If e.KeyChar = ChrW(13) Then
            Process4_Exited(sender, e)

        End If
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Process4_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' All three radio handlers run the same block. CheckedChanged fires both for the button that
    ''' becomes unchecked and for the one that becomes checked, so a single click can reach
    ''' Process4_Exited twice.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' While Form_Load176 equals 1, nothing is saved or rerun, so setting the buttons from code
        ' in that state leaves the stored choice and serch1 unchanged.
        If Form_Load176 <> 1 Then
            If RadioButton6.Checked = True Then
                ' The stored setting holds the numbers 1, 2 and 3, while serch1 keeps the same
                ' choice as text. If no button is checked, neither is updated, but Process4_Exited
                ' still runs.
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
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load176 <> 1 Then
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
        End If
    End Sub

    Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load176 <> 1 Then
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
        End If
    End Sub

    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try


            Dim r As Integer
            Try
                ' The index is turned into a string and back into an Integer. With no current row
                ' the access throws, and row 0 is used instead.
                r = DataGridView2.CurrentRow.Index.ToString()
            Catch ex As Exception
                r = "0"
            End Try

            ' Setting cell 0 to True marks the row that Button1_Click then acts on. On an empty
            ' grid Rows(0) fails, and the outer Try ends the handler without any message.
            DataGridView2.Rows(r).Cells(0).Value = True

            Button1_Click(sender, e)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Holds the current row index from KeyDown until KeyPress reads it; -1 means no row was
    ''' recorded.
    ''' </summary>
    Private enterRow176 As Integer = -1
    Private Sub DataGridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The value is not cleared after KeyPress uses it, so it always holds the row from the
            ' most recent Enter press.
            enterRow176 = If(DataGridView2.CurrentRow Is Nothing, -1, DataGridView2.CurrentRow.Index)
        End If
    End Sub
    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try


            If e.KeyChar = ChrW(13) Then

                Dim r As Integer
                Try
                    ' This marks the row that was current when Enter was pressed, before the grid
                    ' moved to the next row.
                    r = If(enterRow176 >= 0, enterRow176, DataGridView2.CurrentRow.Index)
                Catch ex As Exception
                    r = 0
                End Try

                DataGridView2.Rows(r).Cells(0).Value = True

                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then

                ' Character 27 is Escape.
                Button2_Click(sender, e)
            Else
                ' Any other key moves the focus to TextBox10 with the caret at the end of its
                ' text; this code does not insert the pressed character there.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart() = TextBox10.Text.Length
                TextBox10.SelectionLength() = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub
    Public Sub Inport_tabeea(t1 As String)
        Try


            ' AND binds tighter than OR, so each mchek value (1 as text, then 4, 5 and 6) is
            ' paired with its own substring test on trem2. If t1 is Nothing, it becomes an empty
            ' string, and the pattern then matches any non-null trem2.
            strSQL5 = "select * from treetable1 where mchek = '1' and trem2 like '%' + @t1 + '%' or mchek = 4 and trem2 like '%' + @t1 + '%' or mchek = 5 and trem2 like '%' + @t1 + '%' or mchek = 6 and trem2 like '%' + @t1 + '%' order by mfraction"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            ' kk5 is the index of the last row, or -1 when no row came back.
            kk5 = data_set5.Tables(0).Rows.Count - 1

            If kk5 >= 0 Then
                ' Because the rows are sorted by mfraction, txt_62 takes trem24 from the row with
                ' the highest mfraction. For example, with values 1, 2 and 3, the row with 3 is
                ' used.
                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5("trem24")

            Else
                txt_62 = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub
    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        Try


            ' Only rows with mklfa8 equal to 1 count, and the last matching row fills both combo
            ' boxes.
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim())
            data_set20 = New DataSet()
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

    Private Sub ComboBox20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox20.SelectedIndexChanged
        Try


            ' This mirrors the ComboBox19 lookup, but searches by mklfa10. Both handlers reuse the
            ' same data_adapter20, data_set20 and kk20 fields.
            strSQL20 = "select * from mklfa where mklfa10 = @mklfa10 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa10", ComboBox20.Text.Trim())
            data_set20 = New DataSet()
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

    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown


    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Val reads only the leading number, so "12abc" gives 12 and an empty box gives 0;
            ' that value and the ToolStripComboBox2 text go to Tyt.
            Tyt(Val(TextBox4.Text.Trim()), ToolStripComboBox2.Text)

        End If

    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click


    End Sub


End Class
