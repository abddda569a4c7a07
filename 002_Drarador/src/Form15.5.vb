' Builds a sales report for a date range. It validates the account and material entries, then
' picks one of nine salse_rep routines according to which of the four filter boxes are filled. It
' then reads the roro table back, totals its ssum, discount, ddiscount and amo columns into
' labels, and passes those totals to update_recordm. It finishes by showing the rows in the grid
' with one of three displays chosen by radio button. Shared fields such as materr, accm, mat,
' strtdate, enddate and sser are set here before the report routines run, so the order of steps
' matters.
Imports System.Data.SqlClient
Partial Public Class Form15
    Inherits System.Windows.Forms.Form

    Dim data_adapter5 As SqlDataAdapter
    Dim acc As String
    Dim mg As String
    Dim kk5 As Integer
    Dim strSQL5 As String
    Dim data_row5 As DataRow
    Dim acoex As Integer
    Dim matex As Integer
    Dim matexe As String

    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' delet_record1 runs on roro before anything else, so the report routines and the
            ' final select work on that table from this point on.
            delet_record1("roro")
            ' materr gets a fixed caption when the material box is empty, while mat keeps the raw
            ' trimmed text, so the dispatch below tests mat, not materr.
            If TextBox2.Text = "" Then
                materr = "من جميع المواد"
            Else
                materr = TextBox2.Text.Trim
            End If
            accm = TextBox3.Text.Trim
            acc = TextBox1.Text.Trim
            mat = TextBox2.Text.Trim
            mg = TextBox4.Text.Trim
            ' One flag serves both account checks, so a 1 after the first check stops the method
            ' before the second box is examined.
            acoex = 0
            If accm <> "" Then
                Call acount_exist(accm)
            End If
            If acoex = 1 Then
                TextBox3.Focus()
                Exit Sub
            End If
            If acc <> "" Then
                Call acount_exist(acc)
            End If
            If acoex = 1 Then
                TextBox1.Focus()
                Exit Sub
            End If
            Call material_exist(TextBox2.Text.Trim)
            If matex = 1 Then
                TextBox2.Focus()
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Both dates become yyyy/MM/dd strings in the shared strtdate and enddate fields.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' If no radio button is checked, sser keeps whatever value it already had.
            If RadioButton1.Checked = True Then
                sser = "وسطي مبيعات"
            ElseIf RadioButton2.Checked = True Then
                sser = "أخر شراء"
            ElseIf RadioButton3.Checked = True Then
                sser = "وسطي التكلفة"
            End If
            ' Each branch matches one pattern of filled boxes: only TextBox4 filled calls
            ' salse_rep8, and all four empty calls salse_rep1. Patterns such as both account boxes
            ' filled match no branch, so no routine runs, but roro is still read below.
            If accm <> "" And acc = "" And mg <> "" And mat = "" Then
                Call salse_rep2()
            ElseIf accm <> "" And acc = "" And mg = "" And mat <> "" Then
                Call salse_rep3()
            ElseIf accm = "" And acc <> "" And mg <> "" And mat = "" Then
                Call salse_rep4()
            ElseIf accm = "" And acc <> "" And mg = "" And mat <> "" Then
                Call salse_rep5()
            ElseIf accm <> "" And acc = "" And mg = "" And mat = "" Then
                Call salse_rep6()
            ElseIf accm = "" And acc <> "" And mg = "" And mat = "" Then
                Call salse_rep7()
            ElseIf accm = "" And acc = "" And mg <> "" And mat = "" Then
                Call salse_rep8()
            ElseIf accm = "" And acc = "" And mg = "" And mat <> "" Then
                Call salse_rep9()
            ElseIf accm = "" And acc = "" And mg = "" And mat = "" Then
                Call salse_rep1()
            End If
            strSQL5 = "select * from roro  "
            data_adapter5 = New SqlDataAdapter(strSQL5, CSQD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' kk5 is the last row index, so an empty table gives -1 and both loops are skipped.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            ' A Decimal set to Nothing is 0, so the later "= Nothing" tests catch a zero total.
            ' For example, ssum values 10.5 and 4.5 give TOT 15, which is formatted with count.
            Dim TOT, TOTD, ztot As Decimal
            TOT = Nothing : TOTD = Nothing
            ztot = Nothing
            qq = Nothing
            For jj = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(jj)
                TOT += data_row5.Item("ssum")
                TOTD += data_row5.Item("discount")
                ztot += data_row5.Item("ddiscount")
                qq += data_row5.Item("amo")
            Next
            If TOT = Nothing Then
                Label18.Text = "0"
            Else
                Label18.Text = Format(TOT, count)
            End If
            If TOTD = Nothing Then
                Label25.Text = "0"
            Else
                Label25.Text = Format(TOTD, count)
            End If
            If ztot = Nothing Then
                Label22.Text = "0"
            Else
                Label22.Text = Format(ztot, count)
            End If
            If qq = Nothing Then
                Label24.Text = "0"
            Else
                Label24.Text = Format(qq, count)
            End If
            For i = 0 To kk5
                ' The arguments are the label texts, meaning the formatted totals or "0", not the
                ' Decimal sums.
                Call update_recordm("roro", Label24.Text, Label18.Text, Label22.Text, Label25.Text)
            Next
            ' The display routine follows the same radio choice that set sser.
            If RadioButton1.Checked = True Then
                Call DisplayResults()
            ElseIf RadioButton2.Checked = True Then
                Call DisplayResults1()
            ElseIf RadioButton3.Checked = True Then
                Call DisplayResults2()
            End If
            Label18.Visible = True
            Label21.Visible = True
            Label22.Visible = True
            Label23.Visible = True
            Label24.Visible = True
            Label25.Visible = True
            Label26.Visible = True
            ' The grid is bound to the data set as it was filled above, so it is not reloaded
            ' after update_recordm.
            DataGrid1.DataSource = data_set5.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1076")
            Exit Sub
        Finally
            ' The cursor is reset here whether the report succeeded or the error box was shown.
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim F18 As New Form18
        ' bond_kind is set before Form18 is shown.
        bond_kind = "roro"
        F18.Text = "تقرير مبيعات"
        F18.Show()
    End Sub
End Class
