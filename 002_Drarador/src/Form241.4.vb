' Runs the save/update button of an invoice form with a line-item grid. The cost center in
' ComboBox19 is checked against table mklfa, and the supplier name in TextBox2 is checked against
' treetable. Optional stock-limit and credit-limit checks follow. A new invoice is then stored
' through Sa() and an existing one through Upd(), depending on add_fa. Shared flags govern the
' run: prossss1 marks it as in progress, clos1 records a stop for user correction, and tajahl is
' cleared once a save or update finishes.
Imports System.Data.SqlClient


Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from ComboBox19 on each click according to bas379; one of the two may be set to an
    ''' empty string.
    ''' </summary>
    Dim d_mklfa, c_mklfa As String
    Dim datese As String
    ''' <summary>
    ''' Hold the hour and minute from DateTimePicker2 as strings, and tt_time holds Tdatet after
    ''' For_time runs; for 9:05, h400 is "9" and m400 is "5", with no zero padding.
    ''' </summary>
    Dim m400, h400, tt_time As String
    ''' <summary>
    ''' Set to 1 when the click stops so the user can correct input, and reset to 0 only at the end
    ''' of a completed run.
    ''' </summary>
    Dim clos1 As Integer

    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewComboBoxColumn

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Finally clears this flag on every exit path, including each Exit Sub inside the Try.
        prossss1 = 1
        Try
            ' In demo mode, if c_dem leaves tajw as "d", GroupBox23 is shown and the save,
            ' ToolStripButton3 and MenuItem2 controls are disabled.
            If demo1 = 1 Then
                c_dem("bill4")
                If tajw = "d" Then
                    GroupBox23.Visible = True : GroupBox23.BringToFront() : ToolStripButton2.Enabled = False : ToolStripButton3.Enabled = False : MenuItem2.Enabled = False : Exit Sub
                End If
            End If
            ' A blank TextBox8 is stored as the text "0".
            If TextBox8.Text.Trim = "" Then TextBox8.Text = 0
            ' Commits the cell being edited so the grid values read below include it.
            DataGridView1.EndEdit()

            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' kk2 is the row count minus one, so kk2 >= 0 means at least one mklfa row with mklfa8
            ' = 0 matched the chosen name and the save is refused.
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 >= 0 Then : MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", 64 + 524288, "تنبيه") : Exit Sub : End If
            Mklfa()
            ' "1" or blank fills only d_mklfa, "2" fills only c_mklfa, and "3" fills both; any
            ' other value keeps the values from the previous click.
            If bas379 = "1" Or bas379 = "" Then
                d_mklfa = Me.ComboBox19.Text.Trim
                c_mklfa = ""
            ElseIf bas379 = "2" Then
                d_mklfa = ""
                c_mklfa = Me.ComboBox19.Text.Trim
            ElseIf bas379 = "3" Then
                d_mklfa = Me.ComboBox19.Text.Trim
                c_mklfa = Me.ComboBox19.Text.Trim
            End If
            Refdata()
            datese = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = Me.DateTimePicker2.Value.Minute
            h400 = Me.DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet
            Lap_datagridveiw1()

            ' cr11 also serves as the last grid row index in the limit loop below, so a negative
            ' value ends the click without a message.
            If cr11 < 0 Then Exit Sub
            ' A credit invoice (ComboBox1 text "آجل") cannot be saved without a supplier name.
            If Me.TextBox2.Text = "" And Me.ComboBox1.Text = "آجل" Then
                If MessageBox.Show("! يرجى ادخال اسم مورد لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
                    TextBox2.Focus() : Exit Sub : End If
            End If
            If TextBox2.Text <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", Me.TextBox2.Text)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' The name must match acom of a treetable row with cchek = 1; answering No stops
                ' with clos1 = 1, while Yes continues.
                If kk2 < 0 Then
                    If MessageBox.Show("الرجاء التحقق من اسم حساب المورد؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then TextBox2.Select() : TextBox2.Focus() : TextBox2.SelectAll() : clos1 = 1 : Exit Sub
                End If
            End If

            ' Runs only for a new invoice when up_alll = 1, tajahl = 0 and bnumber_show = 1; amok
            ' is reset first, and if it is 1 after the Mat_limit calls, ListView3 is shown and the
            ' save stops.
            If up_alll = 1 AndAlso tajahl = 0 Then
                If bnumber_show = 1 Then
                    ListView3.Items.Clear() : amok = 0
                    If add_fa = 0 Then
                        For i = 0 To cr11
                            Mat_limit(DataGridView1.Rows(i).Cells("Column1").Value, Val(DataGridView1.Rows(i).Cells("Column3").Value), DataGridView1.Rows(i).Cells("Column4").Value, datese, 1)
                        Next
                    End If
                    If amok = 1 Then
                        GroupBox22.Visible = True : ListView2.Visible = False : ListView3.Visible = True : ListView3.BringToFront() : GroupBox22.BringToFront() : clos1 = 1 : Exit Sub
                    End If
                End If
            End If
            If TextBox2.Text <> "" Then
                creditt("treetable", TextBox2.Text.Trim)
            End If
            ' Tested after creditt for the supplier; for example, with depdt 1000, a TextBox17
            ' value of 600 and a Label29 value of 450 give 1050, so the user must confirm.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & depdt & "  المخصص لهذا المورد هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then : Else : Exit Sub : End If : End If
            End If
            If cepdt > 0 Then
                ' Uses the difference instead of the sum; for example, with cepdt 500, a Label29
                ' value of 900 and a TextBox17 value of 300 give 600, which prompts.
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & cepdt & "  المخصص لهذا المورد هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then : Else : Exit Sub : End If : End If
            End If
            ' add_fa 0 saves a new invoice through Sa(), and add_fa 1 updates the invoice through
            ' Upd(), but only when ubuyu = 1.
            If add_fa = 0 Then
                If tajahl = 0 Then
                    If bas10 = 1 Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then : Else : Exit Sub : End If : End If
                End If
                Sa()
                prossss1 = 0
                ' ToolStripButton4 runs only when bas9 is "1", and ToolStripButton1 runs after
                ' every new save.
                If bas9 = "1" Then : ToolStripButton4_Click(sender, e) : End If
                ToolStripButton1_Click(sender, e)
                If bas10 = 1 Then : ProgressBar1.Value = 100 : MsgBox("تمت عملية الحفظ بنجاح", 64 + 524288, "تنبيه") : End If

            ElseIf add_fa = 1 Then
                If ubuyu = 1 Then
                    If up_alll = 1 And tajahl = 0 Then
                        If bas10 = 1 Then
                            If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then : Else : Exit Sub : End If : End If : End If
                    Upd()
                    ' These flags are cleared before the success message so the next click starts
                    ' with checks enabled.
                    tajahl = 0 : dkyf = 0
                    If up_alll = 1 Then
                        If bas10 = 1 Then
                            ProgressBar1.Value = 100 : MsgBox("تمت عملية التعديل بنجاح", 64 + 524288, "تنبيه")
                        End If
                    End If
                    If up_alll = 1 Then
                        If bas9 = "1" Then : ToolStripButton4_Click(sender, e) : End If
                    End If
                    ToolStripTextBox1_Leave(sender, e)
                Else
                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", 64 + 524288, "تنبيه") : Exit Sub
                End If
            End If
            tajahl = 0
            ' DoEvents lets the progress bar repaint at 0 before the handler returns.
            ProgressBar1.Value = 0 : Application.DoEvents() : clos1 = 0

        Catch ex As Exception
            ' Any exception is only shown in a message box, and Finally still resets prossss1 and
            ' the progress bar.
            MsgBox(ex.Message, 48, "DorroRio - A5278")
        Finally
            prossss1 = 0 : ProgressBar1.Value = 0
        End Try


    End Sub


End Class
