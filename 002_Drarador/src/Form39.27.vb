' Provides a lookup box for picking an acom value from treetable rows with cchek = 1, plus a grid
' context action that opens Form35 for a clicked record. Typing in TextBox4 runs a LIKE search and
' lists matches in ListBox11. Leaving the box, double-clicking, pressing keys or entering the list
' either commits a single match into TextBox4 or leaves the list open for choosing. A mouse-up on
' DataGrid1 stores the row's first two cells in C_TXT and N_TXT, which ToolStripMenuItem3 later
' uses to find exactly one treetable1 record and pass it to Form35.
Imports System.Data.SqlClient
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' C_TXT and N_TXT hold the first and second cells of the grid row last clicked; until a
    ''' mouse-up sets them, the menu handler searches with an empty code.
    ''' </summary>
    Dim C_TXT, N_TXT As String


    ''' <summary>
    ''' Every edit reruns the search, so each keystroke costs one database round trip. The pattern
    ''' wraps the trimmed text in %, so an empty box matches every row with cchek = 1. k is the last
    ''' row index, and -1 means no rows.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged
        Try

            Dim aname As String
            Dim k As Integer
            Dim dt As DataSet = New DataSet

            ListBox11.Items.Clear()
            aname = TextBox4.Text.Trim
            strSQL = "select * from treetable where acom like @acom AND cchek = 1 order by aname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & aname & "%")
            dt = New DataSet
            data_adapter.Fill(dt)
            k = dt.Tables(0).Rows.Count - 1
            ' With no match the list is cleared but its visibility is left as it was, and the
            ' caret goes back to the end of the text so typing continues.
            If k < 0 Then
                TextBox4.Focus()
                TextBox4.SelectionStart = TextBox4.Text.Length
                TextBox4.SelectionLength = 0
                Exit Sub
            ElseIf k = 0 Then
                ' A single match is shown, but focus is not pulled back to the text box as it is
                ' in the several-match case.
                data_row = dt.Tables(0).Rows(k)
                ListBox11.Items.Add(data_row("acom"))
                ListBox11.Visible = True
                ListBox11.BringToFront()
            ElseIf k > 0 Then
                For i = 0 To k
                    data_row = dt.Tables(0).Rows(i)
                    ListBox11.Items.Add(data_row("acom"))
                Next
                ListBox11.Visible = True
                ListBox11.BringToFront()
                TextBox4.Focus()
                TextBox4.SelectionStart = TextBox4.Text.Length
                TextBox4.SelectionLength = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1127")
        End Try
    End Sub

    ''' <summary>
    ''' Setting TextBox4.Text fires TextChanged, which searches again and can reshow the list.
    ''' Hiding it on the next line, after that handler returns, is what leaves it closed.
    ''' </summary>
    Private Sub ListBox11_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListBox11.DoubleClick
        TextBox4.Text = CStr(ListBox11.SelectedItem)
        ListBox11.Visible = False
    End Sub

    Private Sub TextBox4_Leave(sender As System.Object, e As System.EventArgs) Handles TextBox4.Leave
        Try
            Dim aname As String
            Dim k As Integer = 0
            Dim dt As DataSet = New DataSet
            ListBox11.Items.Clear()
            aname = TextBox4.Text.Trim
            ' An empty box with a hidden list needs no lookup. If the list is showing, an empty
            ' box is still searched and matches every eligible row.
            If aname = "" And ListBox11.Visible = False Then Exit Sub
            strSQL = "select * from treetable where acom like @acom AND cchek = 1 order by aname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & aname & "%")
            dt = New DataSet
            data_adapter.Fill(dt)
            k = dt.Tables(0).Rows.Count - 1
            If k < 0 Then
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
                Exit Sub

            ElseIf k = 0 Then
                data_row = dt.Tables(0).Rows(k)
                ' A single match replaces the typed text with the full value, e.g. typing "ab"
                ' when only "xabz" matches gives "xabz". That change reshows the list through
                ' TextChanged, so the list is hidden afterwards.
                TextBox4.Text = data_row("acom")
                ListBox11.Visible = False
            ElseIf k > 0 Then
                For i = 0 To k
                    data_row = dt.Tables(0).Rows(i)
                    ListBox11.Items.Add(data_row("acom"))
                Next
                ListBox11.Visible = True
                ListBox11.BringToFront()
                ' Moving focus here raises ListBox11_Enter, which preselects the first entry.
                ListBox11.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A10673")
        End Try
    End Sub


    ''' <summary>
    ''' Preselects the first entry so Enter can commit it; with exactly one entry it commits at once
    ''' and hides the list.
    ''' </summary>
    Private Sub ListBox11_Enter(sender As System.Object, e As System.EventArgs) Handles ListBox11.Enter
        If ListBox11.Items.Count >= 1 Then
            ListBox11.SetSelected(0, True)
            If ListBox11.Items.Count = 1 Then
                ListBox11.SetSelected(0, True)
                TextBox4.Text = CStr(ListBox11.SelectedItem)
                ListBox11.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the text box handlers, this shows the list even when nothing matches, and it fills
    ''' the shared data_set rather than a local one.
    ''' </summary>
    Private Sub Label28_Click(sender As System.Object, e As System.EventArgs) Handles Label28.Click
        Try
            Dim k, i As Integer
            Dim aname As String
            ListBox11.Items.Clear()
            aname = TextBox4.Text.Trim
            strSQL = "select * from treetable where acom like @acom AND cchek = 1 order by aname asc"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acom", "%" & aname & "%")
            data_set = New DataSet
            data_adapter.Fill(data_set)
            k = data_set.Tables(0).Rows.Count - 1
            For i = 0 To k
                data_row = data_set.Tables(0).Rows(i)
                ListBox11.Items.Add(data_row("acom"))
            Next
            ListBox11.Visible = True
            ListBox11.BringToFront()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1068")
        End Try
    End Sub

    Private Sub ListBox11_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox11.KeyPress
        ' Enter reuses the double-click handler, so it commits the selected entry the same way.
        If e.KeyChar = ChrW(Keys.Enter) Then ListBox11_DoubleClick(sender, e)
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox11.Visible = False
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter is handed to the Label3 click handler with no event arguments, and nothing else
        ' here runs.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Label3_Click(sender, Nothing)
            Exit Sub
        End If

        ' Escape closes the innermost open element first: ListBox9, then ListBox11. Only when both
        ' are hidden does it fall through to the Label4 click handler.
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox9.Visible Then
                ListBox9.Visible = False
            ElseIf ListBox11.Visible Then
                ListBox11.Visible = False
            Else
                Label4_Click(sender, Nothing)
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            Dim ff As Form35 = New Form35
            If umatmovs = 0 Then Exit Sub

            ' The stored grid code may match the main number or either of two alternate fields.
            Dim sqlText As String = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
            data_adapter3 = New SqlDataAdapter(sqlText, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@code", If(C_TXT, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Continues only when exactly one row matches (last index 0); no match or several
            ' matches do nothing.
            If kk3 <> 0 Then Exit Sub

            data_row3 = data_set3.Tables(0).Rows(kk3)
            ff.Show()
            ff.Label26.Text = data_row3("mnumber")
            ff.Label25.Text = data_row3("mname")
            ' CDate throws if Label14 does not hold a date, and the catch below reports it.
            ff.DateTimePicker2.Value = CDate(Label14.Text)
            If rsh = 1 Then
                ff.TextBox2.Text = Label12.Text
            Else
                ff.TextBox2.Text = ""
            End If
            ' The button is clicked only after all fields are filled, so it runs with the copied
            ' number, name, date and text.
            ff.ToolStripButton1.PerformClick()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4765")
        End Try
    End Sub

    ''' <summary>
    ''' Records the grid row under the current cell so the context menu can show it and act on it.
    ''' </summary>
    Private Sub DataGrid1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Try
            Dim m, c As Integer
            If DataGrid1.VisibleRowCount < -1 Then Exit Sub
            Try
                m = DataGrid1.CurrentCell.ColumnNumber
                c = DataGrid1.CurrentCell.RowNumber
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' DataGrid.Item takes row then column, so these are the first two columns of row
                ' c. An exception here exits before the caption is changed.
                C_TXT = DataGrid1.Item(c, 0).ToString()
                N_TXT = DataGrid1.Item(c, 1).ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            ' An empty code resets both fields and shows the bare caption. Otherwise the caption
            ' gains the code and name, e.g. code 105 and name X append "105 X".
            If C_TXT = "" Then
                C_TXT = ""
                N_TXT = ""
                ToolStripMenuItem3.Text = "إظهار"
            Else
                ToolStripMenuItem3.Text = "إظهار " & C_TXT & " " & N_TXT
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4764")
        End Try
    End Sub
End Class
