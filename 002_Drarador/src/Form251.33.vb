' Drives a search-and-pick panel on the form. Three radio buttons choose a search mode, which is
' saved with SaveSetting and copied into serch1, and then Process4_Exited runs again; TextBox10
' runs the same routine on every edit and on Enter. In DataGridView2, a double-click or Enter
' ticks the first cell of a row and then calls Button1_Click, while Escape calls Button2_Click.
' The two combo boxes fill each other from the active mklfa rows, Inport_tabeea reads one value
' from treetable1 into txt_62, and ToolStripMenuItem33 opens Panel3 in the middle of the form.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports ZXing
Imports ZXing.QrCode
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlTypes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Math
Imports System.Drawing.Design
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only by the two combo box lookups, which also share the form-level data_adapter20,
    ''' data_set20, kk20 and data_row20.
    ''' </summary>
    Dim strSQL20 As String
    Dim strSQL5 As String
    ''' <summary>
    ''' Used only by Inport_tabeea; kk5 holds the index of the last row read.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_row5 As DataRow
    Dim kk5 As Integer

    ''' <summary>
    ''' Holds trem24 from the last Inport_tabeea match, or an empty string when nothing matched; a
    ''' failed query leaves the old value in place.
    ''' </summary>
    Dim txt_62 As String

    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ' While Form_Load103 is 1 the handler does nothing, so setting the buttons during load
        ' neither saves the setting nor runs a search.
        If Form_Load103 = 1 Then Return
        ' The three handlers are identical and read the state of all the buttons, so whichever one
        ' fires stores the same mode. If the buttons share a container, one switch raises
        ' CheckedChanged twice and Process4_Exited runs twice.
        If RadioButton6.Checked = True Then
            ' SaveSetting keeps the mode in the user's VB program settings under
            ' Drarador/ranom/flat55.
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

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If Form_Load103 = 1 Then Return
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

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If Form_Load103 = 1 Then Return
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

    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Chr(13) is Enter and Chr(27) is Escape; Enter runs Process4_Exited again, even though
        ' TextChanged has already run it for each edit.
        If e.KeyChar = Chr(13) Then
            Process4_Exited(sender, e)


        ElseIf e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)

        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Process4_Exited(sender, e)
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        ' Down arrow moves focus from the search box into the result grid.
        If e.KeyCode = Keys.Down Then
            DataGridView2.Select()
            DataGridView2.Focus()
        End If
    End Sub

    Private Sub DataGridView2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim rrt As Integer
            Try
                ' The index goes through a string and back into an Integer. When there is no
                ' current row, CurrentRow is Nothing, the call throws, and row 0 is used instead.
                rrt = DataGridView2.CurrentRow.Index.ToString()
            Catch ex As Exception
                rrt = "0"
            End Try

            ' Ticks the first column of the chosen row before Button1_Click runs; the outer Try
            ' silently swallows any failure.
            DataGridView2.Rows(rrt).Cells(0).Value = True

            Button1_Click(sender, e)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try

            If e.KeyChar = Chr(13) Then

                Dim rrt As Integer
                Try
                    ' One is taken from the current index, which compensates for the grid having
                    ' already advanced a row on Enter. For example, current index 3 marks row 2,
                    ' and index 0 is clamped to row 0.
                    rrt = DataGridView2.CurrentRow.Index.ToString() - 1
                    If rrt < 0 Then rrt = 0
                Catch ex As Exception
                    rrt = "0"
                End Try
                DataGridView2.Rows.Item(rrt).Cells(0).Value = True
                Button1_Click(sender, e)

            ElseIf e.KeyChar = Chr(27) Then

                Button2_Click(sender, e)
            Else
                ' Any other key sends focus back to the search box with the caret at the end, so
                ' typing carries on from the grid.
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


            ' AND binds tighter than OR, so each clause pairs one mchek value (1, 4, 5 or 6) with
            ' the same trem2 pattern. The whole condition acts as mchek in those four values and
            ' trem2 like @tabee.
            strSQL5 = "select * from treetable1 where mchek = '1' and trem2 like @tabee or mchek = 4 and trem2 like @tabee or mchek = 5 and trem2 like @tabee or mchek = 6 and trem2 like @tabee order by mfraction"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' The text is wrapped in wildcards for a substring match; t1 "ab" becomes "%ab%".
            data_adapter5.SelectCommand.Parameters.AddWithValue("@tabee", "%" & t1 & "%")
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                ' Rows are ordered by mfraction, so the last row is taken, the one that sorts last
                ' by mfraction.
                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5.Item("trem24")
            Else
                txt_62 = ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' A single click and a double-click both copy TextBox19 into TextBox13.
    ''' </summary>
    Private Sub Label67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label67.Click
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub Label67_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label67.DoubleClick
        TextBox13.Text = TextBox19.Text
    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox19.SelectedIndexChanged
        Try

            ' Only rows with mklfa8 = 1 are considered, and when several rows match, the last one
            ' wins. When nothing matches, both combo boxes keep their text.
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim())
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)

                ' Writing the partner combo's Text can change its selected item and set off the
                ' reverse lookup in ComboBox20_SelectedIndexChanged.
                ComboBox19.Text = data_row20.Item("mklfa2")
                ComboBox20.Text = data_row20.Item("mklfa10")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4222")

        End Try
    End Sub

    Private Sub ComboBox20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox20.SelectedIndexChanged
        Try

            ' Mirror of the ComboBox19 lookup, keyed on mklfa10 instead of mklfa2.
            strSQL20 = "select * from mklfa where mklfa10 = @mklfa10 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa10", ComboBox20.Text.Trim())
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 >= 0 Then
                data_row20 = data_set20.Tables(0).Rows(kk20)

                ComboBox19.Text = data_row20.Item("mklfa2")
                ComboBox20.Text = data_row20.Item("mklfa10")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4223")

        End Try
    End Sub

    Private Sub ToolStripMenuItem33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click

        Lap_datagridveiw1()
        mow_data1_row = cr11 + 1

        ' Centres the panel: with a form height of 600 and a panel height of 200, Top is 600/2 −
        ' 200/2 = 200.
        Panel3.Visible = True
        Panel3.BringToFront()
        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
        Panel3.Select()
        TextBox10.Select()
        TextBox10.Focus()
        TextBox10.SelectionStart = TextBox10.Text.Length
        ' The string "0" is converted implicitly to 0, so the caret sits after the last character
        ' with nothing selected.
        TextBox10.SelectionLength = "0"
    End Sub

    Private Sub TextBox21_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Val reads only the leading number, so "12abc" gives 12 and text that is not a number
            ' gives 0.
            Tyt(Val(TextBox21.Text.Trim))
        End If
    End Sub
End Class
