' Drives a search panel and two lookups against the CSUD SQL connection. The radio buttons save a
' search mode with SaveSetting, copy it into serch1 and call Process4_Exited, which typing in
' TextBox10 also calls. Keys and double-clicks pass between TextBox10 and DataGridView2: a chosen
' row gets column 0 ticked and Button1_Click runs, while Escape calls Button2_Click. Inport_tabeea
' leaves its result in txt_62, and ComboBox19 and ComboBox20 fill each other from the mklfa table.
' The menu item centres Panel3 and gives TextBox10 focus.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.Odbc.OdbcConnection
Imports System.Data.Odbc.OdbcCommand
Imports System.DateTime
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbCommand
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Management
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Net.Sockets
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query text used by both ComboBox handlers; each one overwrites it before running its query.
    ''' </summary>
    Dim strSQL20 As String
    Dim strSQL5 As String
    Dim data_adapter5 As SqlDataAdapter


    Dim data_row5 As DataRow

    ''' <summary>
    ''' Index of the last row Inport_tabeea read, or -1 when its query returned no rows.
    ''' </summary>
    Dim kk5 As Integer


    ''' <summary>
    ''' Result of Inport_tabeea: trem24 of the last matching row, or "" when no row matched.
    ''' </summary>
    Dim txt_62 As String
    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        ' While Form_Load103 is 1, nothing is saved and the search is not re-run.
        If Form_Load103 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            ' Stores the mode as 1, 2 or 3 under "Drarador", "ranom", "flat55". serch1 gets the
            ' same number.
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        ' Runs only after serch1 is set, so Process4_Exited sees the newly chosen mode.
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
        ' Enter (Chr 13) re-runs Process4_Exited and Escape (Chr 27) calls Button2_Click.
        If e.KeyChar = Chr(13) Then
            Process4_Exited(sender, e)
        ElseIf e.KeyChar = Chr(27) Then
            Button2_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        ' Every edit calls Process4_Exited, so pressing Enter in 80 runs it again for text it has
        ' already handled.
        Process4_Exited(sender, e)
    End Sub

    Private Sub TextBox10_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox10.KeyDown
        ' Down arrow moves focus into the grid, and DataGridView2_KeyPress sends any other typed
        ' character back here.
        If e.KeyCode = Keys.Down Then

            DataGridView2.Select()
            DataGridView2.Focus()
        End If
    End Sub

    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try

            Dim kooo As Integer
            Try
                ' The index goes through ToString and back to Integer. If CurrentRow is Nothing
                ' the call throws and row 0 is used instead.
                kooo = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                kooo = "0"
            End Try


            ' Ticks the first cell of the chosen row before Button1_Click runs. The outer Catch
            ' hides the failure when the grid has no rows.
            DataGridView2.Rows(kooo).Cells(0).Value = True
            Button1_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try
            If e.KeyChar = Chr(13) Then
                Dim kooo As Integer
                Try
                    ' Uses the row above the current one, never going below 0: current index 3
                    ' ticks row 2, and index 0 ticks row 0.
                    kooo = DataGridView2.CurrentRow.Index.ToString - 1
                    If kooo < 0 Then kooo = 0
                Catch ex As Exception
                    kooo = "0"
                End Try


                DataGridView2.Rows(kooo).Cells(0).Value = True
                Button1_Click(sender, e)
            ElseIf e.KeyChar = Chr(27) Then

                Button2_Click(sender, e)
            Else
                TextBox10.Select()
                TextBox10.Focus()
                ' Puts the caret at the end with nothing selected, so further typing adds to the
                ' search text instead of replacing it.
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio")
        End Try
    End Sub

    Sub Inport_tabeea(ByVal t1 As String)
        Try

            ' AND binds tighter than OR, so a row matches when mchek is '1', 4, 5 or 6 and trem2
            ' contains t1. The single @t1 parameter fills all four conditions.
            strSQL5 = "select * from treetable1 where mchek = '1' and trem2 like @t1 or mchek = 4 and trem2 like @t1 or mchek = 5 and trem2 like @t1 or mchek = 6 and trem2 like @t1 order by mfraction"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            ' Wraps t1 in % signs, so t1 = "ab" matches any trem2 containing "ab".
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", "%" & t1 & "%")
            data_set5 = New DataSet()
            data_adapter5.Fill(data_set5)

            ' Rows come back in ascending mfraction order, so the last row, the one with the
            ' greatest mfraction, supplies txt_62. If the query fails, txt_62 keeps its old value
            ' and a message box is shown.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5("trem24")
            Else
                txt_62 = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub
    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        ' A single click and a double-click both copy TextBox19 into TextBox13.
        TextBox13.Text = TextBox19.Text
    End Sub
    Private Sub Label67_DoubleClick(sender As Object, e As EventArgs) Handles Label67.DoubleClick
        TextBox13.Text = TextBox19.Text

    End Sub

    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        Try
            ' Finds active mklfa rows (mklfa8 = 1) by the mklfa2 code and sets both combos from
            ' the last row returned.
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set20 = New DataSet()
            data_adapter20.Fill(data_set20)

            ' When nothing matches, both combos keep the text they already have.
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
            ' The reverse lookup: finds the row by mklfa10 and writes both mklfa2 and mklfa10
            ' back.
            strSQL20 = "select * from mklfa where mklfa10 = @mklfa10 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa10", ComboBox20.Text.Trim)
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

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        Lap_datagridveiw1()

        ' Set after Lap_datagridveiw1 has run, to one more than cr11: cr11 = 4 gives 5.
        mow_data1_row = cr11 + 1

        Panel3.Visible = True
        Panel3.BringToFront()
        ' Centres the panel on the form: a form height of 600 and a panel height of 200 give Top =
        ' 200.
        Panel3.Top = Me.Height / 2 - Panel3.Height / 2
        Panel3.Left = Me.Width / 2 - Panel3.Width / 2
        Panel3.Select()
        TextBox10.Select()
        TextBox10.Focus()
        TextBox10.SelectionStart = TextBox10.Text.Length
        TextBox10.SelectionLength = "0"
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Val reads only the leading number of the trimmed text, so "12abc" passes 12 to Tyt
            ' and text with no leading digits passes 0.
            Tyt(Val(TextBox21.Text.Trim))
        End If
    End Sub

End Class
