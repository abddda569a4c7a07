' Reprices the rows of a price grid (DataGridView1). Choosing a level in ComboBox6 copies that
' level's column into Column13 on every row. Choosing a source in ComboBox1 computes new prices,
' adds the percentage typed in TextBox4 and writes the results into a level column. Two sources
' read item data from SQL Server through CSUD and shared adapter and dataset fields; the other
' source scales the Column3 values already in the grid. RadioButton5 and RadioButton6 choose
' whole-number or two-decimal rounding, and ComboBox2 chooses the target column for the two
' database sources.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Column13 from one of Column5 to Column10, so Column13 always mirrors the level chosen
    ''' here.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        Try
            ' Every row of the price list (DataGridView1); dgv_r_79 counts the rows of whichever
            ' grid was filled last. Text matching no level leaves Column13 as it was.
            For C As Integer = 0 To DataGridView1.RowCount - 1
                ' Each level name maps to one fixed column: the first name to Column10, then
                ' Column9, Column8 and Column7, down to the last to Column5.
                If ComboBox6.Text = "مستهلك" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column10").Value
                ElseIf ComboBox6.Text = "مفرق" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column9").Value
                ElseIf ComboBox6.Text = "تصدير" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column8").Value
                ElseIf ComboBox6.Text = "موزع" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column7").Value
                ElseIf ComboBox6.Text = "1/2جملة" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column6").Value
                ElseIf ComboBox6.Text = "جملة" Then
                    DataGridView1.Rows(C).Cells("Column13").Value = DataGridView1.Rows(C).Cells("Column5").Value
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4099")
        End Try
    End Sub
    ''' <summary>
    ''' Picks a price source from ComboBox1's text and recomputes one level column row by row,
    ''' showing progress as it goes.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Cursor = Cursors.WaitCursor
            ' Commits any cell still being edited, so the loops below read the typed value rather
            ' than the old one.
            DataGridView1.EndEdit()

            Dim roundt, percent, t_posta, kmaizh As Decimal
            Dim kmaizhzidt As String
            Dim typrto As String
            Dim cont As Integer
            Dim mal_num1 As String
            Dim mrb As Decimal
            Dim rm As Integer = DataGridView1.RowCount
            cont = rm.ToString
            ' Val reads only the leading number, so "12abc" gives 12 and empty or non-numeric text
            ' gives 0, which adds nothing.
            percent = Val(TextBox4.Text.Trim())
            typrto = ComboBox1.Text
            If typrto = "مستهلك" Then
                For i = 0 To cont - 1
                    If i = "5" Then
                        i = i
                    End If
                    mal_num1 = DataGridView1.Rows(i).Cells("Column1").Value
                    ' r_ror1 (a 1-based row number), r_ror2 and r_ror3 are set only in this branch
                    ' and feed the error message in the Catch.
                    r_ror1 = i + 1
                    r_ror2 = DataGridView1.Rows(i).Cells("Column1").Value
                    r_ror3 = DataGridView1.Rows(i).Cells("Column2").Value
                    ' An item can match by its main number or by either of two alternate codes
                    ' held in trem10 and trem11.
                    strSQL25 = "select * from treetable1 where mnumber = @mnum or trem10 = @mnum or trem11 = @mnum"
                    data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                    ' A Nothing code is sent as an empty string.
                    data_adapter25.SelectCommand.Parameters.AddWithValue("@mnum", If(mal_num1, ""))
                    data_set25 = New DataSet
                    data_adapter25.Fill(data_set25)
                    kk25 = data_set25.Tables(0).Rows.Count - 1
                    ' Rows.Count - 1 is 0 only when exactly one item matched, so rows with no
                    ' match or with several matches are left unchanged.
                    If kk25 = 0 Then
                        data_row25 = data_set25.Tables(0).Rows(kk25)
                        ' The base price depends on which code matched: pro6 for the main number,
                        ' trem17 for trem10, trem23 for trem11.
                        If mal_num1 = data_row25.Item("mnumber") Then
                            mrb = data_row25.Item("pro6")
                        ElseIf mal_num1 = data_row25.Item("trem10") Then
                            mrb = data_row25.Item("trem17")
                        ElseIf mal_num1 = data_row25.Item("trem11") Then
                            mrb = data_row25.Item("trem23")
                        End If

                        ' For example, a base of 120 with percent 10 gives roundt 12 and a new
                        ' price of 132.
                        roundt = mrb * percent / 100
                        mrb = mrb + roundt
                        ' Formatting and parsing back does the rounding: "n0" gives a whole number
                        ' and "N2" gives two decimals, so 132.456 becomes 132.46; with neither
                        ' button checked, the value is written unrounded.
                        If RadioButton5.Checked = True Then
                            mrb = CDbl(mrb.ToString("n0"))
                        ElseIf RadioButton6.Checked = True Then
                            mrb = CDbl(mrb.ToString("N2"))
                        End If
                        ' The target column comes from ComboBox2, not ComboBox1, using the same
                        ' name-to-column mapping as ComboBox6.
                        If ComboBox2.Text = "مستهلك" Then
                            DataGridView1.Rows(i).Cells("Column10").Value = mrb
                        ElseIf ComboBox2.Text = "مفرق" Then
                            DataGridView1.Rows(i).Cells("Column9").Value = mrb
                        ElseIf ComboBox2.Text = "تصدير" Then
                            DataGridView1.Rows(i).Cells("Column8").Value = mrb
                        ElseIf ComboBox2.Text = "موزع" Then
                            DataGridView1.Rows(i).Cells("Column7").Value = mrb
                        ElseIf ComboBox2.Text = "1/2جملة" Then
                            DataGridView1.Rows(i).Cells("Column6").Value = mrb
                        ElseIf ComboBox2.Text = "جملة" Then
                            DataGridView1.Rows(i).Cells("Column5").Value = mrb
                        End If
                    End If
                    Sppr(i, cont - 1)
                    ProgressBar1.Value = ppr
                    ' Lets the form repaint the progress bar and handle pending messages during
                    ' the long per-row database loop.
                    Application.DoEvents()
                Next
            ElseIf typrto = "الوسطي" Then
                ' The price here is taken from the newest row of a per-item table rather than from
                ' treetable1.
                For i = 0 To cont - 1
                    mal_num1 = DataGridView1.Rows(i).Cells("Column1").Value
                    strSQL25 = "select * from treetable1 where mnumber = @mnum or trem10 = @mnum or trem11 = @mnum"
                    data_adapter25 = New SqlDataAdapter(strSQL25, CSUD)
                    data_adapter25.SelectCommand.Parameters.AddWithValue("@mnum", If(mal_num1, ""))
                    data_set25 = New DataSet
                    data_adapter25.Fill(data_set25)
                    kk25 = data_set25.Tables(0).Rows.Count - 1
                    If kk25 = 0 Then
                        data_row25 = data_set25.Tables(0).Rows(kk25)
                        ' The item's mcom value goes through Modify_table three times before it is
                        ' used as a table name.
                        mat = data_row25.Item("mcom")
                        mat = Modify_table(mat)
                        mat = Modify_table(mat)
                        mat = Modify_table(mat)

                        ' Sorting by bdate and then orderz, both descending, makes the single row
                        ' returned the most recent entry.
                        strSQL26 = "select top 1 * from " & mat & " order by bdate DESC,orderz DESC"
                        data_adapter26 = New SqlDataAdapter(strSQL26, CSUD)
                        data_set26 = New DataSet
                        data_adapter26.Fill(data_set26)
                        kk26 = data_set26.Tables(0).Rows.Count - 1
                        If kk26 >= 0 Then
                            data_row26 = data_set26.Tables(0).Rows(kk26)
                            mmir1 = data_row26.Item("mmed")
                            ' mmed is first rounded to two decimals, and the percentage is then
                            ' added to that rounded value.
                            mmir1 = CDbl(mmir1.ToString("N2"))
                        End If
                        mrb = mmir1 + (mmir1 * percent / 100)
                        If RadioButton5.Checked = True Then
                            mrb = CDbl(mrb.ToString("n0"))
                        ElseIf RadioButton6.Checked = True Then
                            mrb = CDbl(mrb.ToString("N2"))
                        End If
                        If kk26 < 0 Then
                            ' An item with no movement rows keeps its current price.
                        ElseIf ComboBox2.Text = "مستهلك" Then
                            DataGridView1.Rows(i).Cells("Column10").Value = mrb
                        ElseIf ComboBox2.Text = "مفرق" Then
                            DataGridView1.Rows(i).Cells("Column9").Value = mrb
                        ElseIf ComboBox2.Text = "تصدير" Then
                            DataGridView1.Rows(i).Cells("Column8").Value = mrb
                        ElseIf ComboBox2.Text = "موزع" Then
                            DataGridView1.Rows(i).Cells("Column7").Value = mrb
                        ElseIf ComboBox2.Text = "1/2جملة" Then
                            DataGridView1.Rows(i).Cells("Column6").Value = mrb
                        ElseIf ComboBox2.Text = "جملة" Then
                            DataGridView1.Rows(i).Cells("Column5").Value = mrb
                        End If
                    End If
                    Sppr(i, cont - 1)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next
            Else
                ' Any other non-empty text scales Column3, which is already in the grid, with no
                ' database access; a percent of zero or less leaves every row unchanged.
                If ComboBox1.Text <> "" Then
                    If percent > 0 Then
                        For i = 0 To cont - 1
                            ' For example, a Column3 of 50 with percent 20 gives roundt 10 and a
                            ' new price of 60.
                            t_posta = DataGridView1.Rows(i).Cells("Column3").Value
                            roundt = t_posta * percent / 100
                            If RadioButton5.Checked = True Then
                                ' This branch writes the unrounded sum; only RadioButton6 applies
                                ' rounding, with the format held in countn.
                                kmaizhzidt = t_posta + roundt
                            ElseIf RadioButton6.Checked = True Then
                                kmaizh = t_posta + roundt
                                kmaizh = CDbl(kmaizh.ToString(countn))
                                kmaizhzidt = kmaizh
                            Else
                                kmaizhzidt = t_posta + roundt
                            End If
                            If ComboBox1.Text = "مستهلك" Then
                                DataGridView1.Rows(i).Cells("Column10").Value = kmaizhzidt
                            ElseIf ComboBox1.Text = "مفرق" Then
                                DataGridView1.Rows(i).Cells("Column9").Value = kmaizhzidt
                            ElseIf ComboBox1.Text = "تصدير" Then
                                DataGridView1.Rows(i).Cells("Column8").Value = kmaizhzidt
                            ElseIf ComboBox1.Text = "موزع" Then
                                DataGridView1.Rows(i).Cells("Column7").Value = kmaizhzidt
                            ElseIf ComboBox1.Text = "1/2جملة" Then
                                DataGridView1.Rows(i).Cells("Column6").Value = kmaizhzidt
                            ElseIf ComboBox1.Text = "جملة" Then
                                DataGridView1.Rows(i).Cells("Column5").Value = kmaizhzidt
                            End If
                        Next
                    End If
                End If
                ' The percentage and the source are cleared only on this path; the two database
                ' paths keep them.
                TextBox4.Text = ""
                ComboBox1.Text = ""
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            ' Shows the row number and the two cells recorded last, so a failure in the first
            ' branch points to the row being processed.
            MsgBox(r_ror1 & " " & r_ror2 & "  " & r_ror3 & " " & ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4558")
        Finally
            ' Runs on success and on failure, so the progress bar and cursor are never left in the
            ' busy state.
            ProgressBar1.Value = 0
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
