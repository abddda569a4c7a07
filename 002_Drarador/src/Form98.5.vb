' The form's partial class makes each button behave like a clickable label: focus entering or
' leaving a button calls label MouseMove handlers, and clicking it runs the label's Click handler.
' Label55_Click totals two DataGrid1 columns and shows both totals and their difference. If the
' totals differ it stops and shows GroupBox8. If they match, it deletes rows tagged with a fixed
' literal from the tables named in ListBox4 and from bond1 and daily, then reloads the form and
' disables several labels and menu items. Separately, a currency picker (amllau with ListBox9 in
' GroupBox13) writes a currency name into grid column 2 and its cnumber into column 3, while
' ComboBox5 fills TextBox6 from the same currency table.
Imports System.Data.SqlClient

Partial Public Class Form98
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label75 As System.Windows.Forms.Label

    ''' <summary>
    ''' Query text for the ComboBox5 lookup, reassigned on every selection change.
    ''' </summary>
    Private strSQL3 As String
    ''' <summary>
    ''' Focus handlers reuse label MouseMove handlers and pass Nothing as the MouseEventArgs, so
    ''' those handlers must not read e; the shared label's handler runs before the button-specific
    ''' one.
    ''' </summary>
    Private Sub Button6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Enter
        Label41_MouseMove(sender, Nothing)
        Label40_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Leave
        Label41_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Enter
        Label41_MouseMove(sender, Nothing)
        Label39_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Leave
        Label41_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Click forwards the button as sender to the label's Click handler, so that handler must not
    ''' rely on sender being the label itself.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Label34_Click(sender, e)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Label35_Click(sender, e)
    End Sub

    Private Sub Button8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Enter
        Label36_MouseMove(sender, Nothing)
        Label34_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button8_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Leave
        Label36_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Enter
        Label36_MouseMove(sender, Nothing)
        Label35_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Leave
        Label36_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Label31_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Unlike the pairs above, Enter and Leave here call two different labels' handlers, 31 and 32.
    ''' </summary>
    Private Sub Button10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Enter
        Label31_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Leave
        Label32_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Label28_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Enter
        Label28_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button11_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Leave
        Label29_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Label23_Click(sender, e)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Label24_Click(sender, e)
    End Sub

    Private Sub Button12_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Enter
        Label26_MouseMove(sender, Nothing)
        Label23_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button12_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Leave
        Label26_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Enter
        Label26_MouseMove(sender, Nothing)
        Label25_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button13_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Leave
        Label26_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Enter
        Label26_MouseMove(sender, Nothing)
        Label24_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Leave
        Label26_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Label20_Click(sender, e)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Label21_Click(sender, e)
    End Sub

    Private Sub Button15_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Enter
        Label22_MouseMove(sender, Nothing)
        Label20_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button15_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Leave
        Label22_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Enter
        Label22_MouseMove(sender, Nothing)
        Label21_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Leave
        Label22_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Button19 mirrors Label75: Click runs Label75_Click, Enter applies Label75's emphasis, and
    ''' Leave resets it through Label76's handler.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Label75_Click(sender, e)
    End Sub

    Private Sub Button19_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button19_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Leave
        Label76_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Opens Form72 and closes this form.
    ''' </summary>
    Private Sub Label75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label75.Click
        Dim x As New Form72
        x.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds a new Font object on every mouse move event over the label.
    ''' </summary>
    Private Sub Label75_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label75.MouseMove

        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Moving the mouse over Label76 is what returns Label75 to regular style after hovering.
    ''' </summary>
    Private Sub Label76_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Shared by seven labels: any of them empties and hides ListBox2.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click, Label16.Click, Label17.Click, Label18.Click, Label19.Click, Label22.Click, Label52.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Runs only to completion when the two grid columns balance; Button17 triggers the same
    ''' routine.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        Label54_Click(sender, e)
        GroupBox11.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        ProgressBar1.Value = 40
        DataGrid1.Focus()
        ' lap_datagrid1 runs before summing, so the totals are taken from the grid as it leaves
        ' it.
        lap_datagrid1()
        c = 0 : d = 0
        ' Adds column 0 into c and column 1 into d for rows 0 through cr11 inclusive; rows (100,
        ' 0) and (0, 60) give c = 100 and d = 60.
        For i = 0 To cr11
            c = c + DataGrid1.Item(i, 0)
            d = d + DataGrid1.Item(i, 1)
        Next
        ProgressBar1.Value = 40

        ' A total of zero or less is shown as a plain 0 without formatting.
        If c > 0 Then
            Label6.Text = Format(c, count)
        Else
            Label6.Text = 0
        End If

        If d > 0 Then
            Label7.Text = Format(d, count)
        Else
            Label7.Text = 0
        End If

        ' The difference goes to one side only: c = 100, d = 60 puts 40 in Label9 and 0 in Label8;
        ' c = 60, d = 100 puts the negated 40 in Label8 and 0 in Label9; equal totals show "00.00"
        ' in both.
        If c - d > 0 Then
            Label9.Text = Format(c - d, count)
            Label8.Text = 0
        ElseIf c - d < 0 Then
            Label8.Text = Format(c - d, count) * -1
            Label9.Text = 0
        Else
            Label8.Text = "00.00"
            Label9.Text = "00.00"
        End If
        ProgressBar1.Value = 60
        ' Each total is added to the opposite side's difference, so both come out equal: 100 + 0
        ' and 60 + 40 both give 100.
        Label58.Text = Val(Label6.Text) + Val(Label8.Text)
        Label59.Text = Val(Label7.Text) + Val(Label9.Text)
        ' Unequal totals end the routine here with GroupBox8 shown and Button2 selected, so no
        ' record is deleted.
        If c <> d Then
            GroupBox8.Visible = True
            Button2.Select()
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            Exit Sub
        End If
        ' Each ListBox4 entry is passed through Modify_table three times in a row, and the result
        ' is the table that delet_record clears of rows matching key column bnumber, value 0 and
        ' the literal tag.
        For k As Integer = 0 To ListBox4.Items.Count - 1
            Dim n As String = ListBox4.Items(k)
            n = Modify_table(n) : n = Modify_table(n) : n = Modify_table(n)
            delet_record(n, "bnumber", 0, "افتتاحي")
        Next
        ProgressBar1.Value = 70
        ' bond1 is cleared twice, once with bnumber 0 and once with Modify_num(0), and daily is
        ' cleared through delet_record2 with the same tag.
        delet_record("bond1", "bnumber", 0, "افتتاحي")
        delet_record("bond1", "bnumber", Modify_num(0), "افتتاحي")
        delet_record2("daily", "افتتاحي")
        ' Form98_Load reruns the form's load logic to refresh it after the deletions;
        ' Label54_Click then resets the fonts and hides GroupBox11 again.
        Form98_Load(sender, e)
        ProgressBar1.Value = 90
        ProgressBar1.Visible = False
        Label54_Click(sender, e)
        Me.Cursor = Cursors.Default
        ' Label10 and MenuItem7 are disabled only when ufbonda is 0 or demo is 1; the three label
        ' and menu pairs below are disabled after every balanced run.
        If ufbonda = 0 Or demo = 1 Then
            Label10.Enabled = False
            MenuItem7.Enabled = False

        End If
        Label53.Enabled = False
        MenuItem2.Enabled = False
        Label11.Enabled = False
        MenuItem4.Enabled = False
        Label12.Enabled = False
        MenuItem5.Enabled = False


    End Sub

    ''' <summary>
    ''' Cancels the prompt by hiding GroupBox11 and resetting Label54 and Label55 through Label57's
    ''' handler; Label55_Click also calls it at its start and end.
    ''' </summary>
    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click
        Label57_MouseMove(sender, Nothing)
        GroupBox11.Visible = False
    End Sub

    ''' <summary>
    ''' Hover uses size 14 bold underline, while Label57's reset uses size 13 regular.
    ''' </summary>
    Private Sub Label55_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label54_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label57_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label57.MouseMove
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Button17 runs the whole Label55 routine, while Button18 only hides the prompt.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Label55_Click(sender, e)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Label54_Click(sender, e)
    End Sub

    Private Sub Button17_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Enter
        Label57_MouseMove(sender, Nothing)
        Label55_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Enter
        Label57_MouseMove(sender, Nothing)
        Label54_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Leave
        Label57_MouseMove(sender, Nothing)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Label12_Click(sender, e)
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Looks up the chosen currency name with a parameter, not string concatenation; TextBox6 gets
    ''' the last matching row's cnumber, or "1" when there is no match.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        strSQL3 = "select * from currency where cname = @cname"
        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
        data_adapter3.SelectCommand.Parameters.AddWithValue("@cname", ComboBox5.Text)
        data_set3 = New DataSet : data_adapter3.Fill(data_set3)
        ' kk3 is the last row index, or -1 when nothing matched.
        kk3 = data_set3.Tables(0).Rows.Count - 1
        If kk3 >= 0 Then
            data_row3 = data_set3.Tables(0).Rows(kk3)
            TextBox6.Text = data_row3("cnumber")
        Else : TextBox6.Text = "1"
        End If
    End Sub
    ''' <summary>
    ''' Does anything only when the current grid column is 2 and an item is selected; the current
    ''' row of the grid is read before the list item is used.
    ''' </summary>
    Private Sub ListBox9_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox9.DoubleClick
        Dim c6 As Integer
        Dim r6 As Integer
        c6 = DataGrid1.CurrentCell.ColumnNumber
        r6 = DataGrid1.CurrentCell.RowNumber
        If ListBox9.SelectedItem IsNot Nothing Then

            If c6 = 2 Then
                Dim AStr As String = ListBox9.SelectedItem.ToString().Trim()
                ' The trimmed name goes into column 2 first, and that cell's value then serves as
                ' the lookup parameter.
                DataGrid1.Item(r6, 2) = AStr
                strSQL = "select * from currency where cname = @cname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@cname", DataGrid1.Item(r6, 2))
                data_set = New DataSet : data_adapter.Fill(data_set)
                f = data_set.Tables(0).Rows.Count - 1
                ' As with ComboBox5, the last matching row wins, and column 3 falls back to 1 when
                ' the name is not found.
                If f >= 0 Then
                    data_row = data_set.Tables(0).Rows(f)
                    Dim num As String = data_row("cnumber")
                    DataGrid1.Item(r6, 3) = num

                Else
                    DataGrid1.Item(r6, 3) = 1
                End If

                ' Closing the popup re-enables the grid that amllau disabled and gives it focus
                ' back.
                GroupBox13.Visible = False : DataGrid1.Enabled = True
                DataGrid1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter acts as a double-click, and Escape closes the popup and re-enables the grid without
    ''' writing to it.
    ''' </summary>
    Private Sub ListBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox9.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ListBox9_DoubleClick(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then

            GroupBox13.Visible = False : DataGrid1.Enabled = True
            DataGrid1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Disables DataGrid1, fills ListBox9 with every currency name and shows GroupBox13 in front
    ''' with the first name selected; the grid stays disabled until a choice or Escape in ListBox9
    ''' re-enables it.
    ''' </summary>
    Private Sub amllau()

        Try
            Dim i As Integer
            Dim data_set As New DataSet
            Dim strSQL As String
            i = 0
            DataGrid1.Enabled = False
            ListBox9.Items.Clear()

            strSQL = "select * from currency "
            Dim cs As New SqlConnection(CSUD)
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            i = data_set.Tables(0).Rows.Count - 1
            ' With no currencies the grid is re-enabled and the popup is never shown.
            If i < 0 Then
                DataGrid1.Enabled = True : Exit Sub
            End If
            Dim data_row2 As DataRow
            For r5 As Integer = 0 To i
                data_row2 = data_set.Tables(0).Rows(r5)
                ListBox9.Items.Add(data_row2("cname"))
            Next
            GroupBox13.Visible = True
            GroupBox13.BringToFront()
            ' Index 0 exists here because an empty result has already returned.
            ListBox9.SetSelected(0, True)
            ListBox9.Focus()

        Catch ex As Exception
            ' On any error the grid is re-enabled so the form stays usable, and the message is
            ' shown.
            DataGrid1.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2370")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the currency picker only for grid column 2, the column ListBox9_DoubleClick writes to.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim column1 As Integer = DataGrid1.CurrentCell.ColumnNumber
        ' Focus is called here and returns whether the grid actually received focus.
        If DataGrid1.Focus = True Then
            If column1 = 2 Then
                amllau()
            End If
        End If
    End Sub
End Class
