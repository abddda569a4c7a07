' Loads a saved invoice from billt1 into the form's header controls and DataGridView1, and holds
' the handlers for the DataGridView2 picker, the TextBox10 search box, a treetable1 lookup and a
' centred panel. billt1 holds one row per invoice line, and the header columns repeat on each row,
' so the header is read from the last row and the grid from every row. Before loading, the
' requested number may be moved to another invoice: when ucda is 1, to one the user owns;
' otherwise, to one whose brank the user's urank allows. The code shares form-level state across
' calls: the reused adapters and datasets, now_number_bill, invoice_id1, dao, first, and cr11 and
' cr12 (read after lap_datagridveiw1 runs).
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Logging
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when Process3 exits. It turns the number typed in ToolStripTextBox1 into a loaded
    ''' invoice, a blank new one, or the new-invoice routine when billt1 is empty, and then
    ''' refreshes via qr01 or qr02.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try
            ' dao is 1 only while TextBox3 takes focus further down, so a call that arrives in
            ' that window skips the whole load and goes straight to the qr01/qr02 choice.
            If dao = 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Val reads non-numeric text as 0, so anything below 1 leaves here; the Finally
                ' block still restores the cursor, but qr01/qr02 are not run.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                ' first is 1 only while the grid is cleared and is back to 0 before any query
                ' runs.
                first = 1
                cler_datagrid()

                first = 0
                ' With ucda set to 1, users may only open their own invoices. Any other invoice is
                ' replaced by the user's nearest own invoice in the direction given by btm.
                If ucda = 1 Then
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' An invoice spans several rows with the same bnumber; the header fields,
                    ' including bname and brank, are taken from the last row returned.
                    strSQL19 = "select * from billt1 where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' The redirect only happens when the invoice exists and belongs to someone
                        ' else; a missing number or the user's own invoice falls through
                        ' unchanged.
                        If user_name <> data_row19("bname") Then
                            If btm = 1 Then
                                ' btm = 1 sorts ascending and btm = 2 descending, and the last row
                                ' is taken. For btm = 1 that is the user's nearest invoice below;
                                ' for btm = 2 it is the user's nearest invoice above.
                                strSQL20 = "select * from billt1 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                            Else
                                If btm = 2 Then
                                    strSQL20 = "select * from billt1 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                                End If
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            ' brank <= urank also limits the redirect to invoices whose rank the
                            ' user is allowed to see.
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                invoice_id1 = Val(data_row20("bnumber"))
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                ' With no permitted invoice, the box and invoice_id1 go back to
                                ' the current number, which is then loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", +MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                                invoice_id1 = now_number_bill
                            End If
                        End If
                    End If
                Else
                    ' Without the ownership rule only rank is checked. If the invoice's brank is
                    ' above urank, the nearest lower-numbered invoice of any user with brank <=
                    ' urank is taken.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from billt1 where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Example: urank 2, invoice 50 with brank 3, and invoices 40 (brank 1) and
                        ' 45 (brank 3) below it; the ascending query ends on 40, so the box shows
                        ' 40.
                        If urank < data_row19("brank") Then
                            strSQL20 = "select * from billt1 where bnumber < @bnumber and brank <= @brank order by bnumber"
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' invoice_id1 is not set in this branch; it is set further down
                                ' from the box's final value.
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", +MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                End If
                ' From here on, whatever number the branches above left in the box is the one that
                ' is loaded.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)
                ' Only used to test whether billt1 holds any invoice at all; the two rows
                ' themselves are never read.
                strSQL18 = "select top 2 * from billt1 order by bnumber DESC"
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill
                    invoice_id1 = now_number_bill
                    strsql15 = "select * from billt1 where bnumber = @bnumber "
                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows for this number means a new invoice: the header controls are reset
                    ' to defaults and the grid is emptied.
                    If kk15 < 0 Then
                        'أمر توريد جديد
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        TextBox1.Text = 1
                        TextBox2.Text = ""
                        TextBox7.Text = ""
                        TextBox3.Text = ""
                        TextBox4.Text = ""
                        TextBox9.Text = ""
                        TextBox28.Text = ""
                        TextBox15.Text = ""
                        ToolStripLabel3.Text = user_name
                        Label22.Text = 0
                        Label2.Text = 0
                        TextBox17.Text = 0
                        TextBox8.Text = 0
                        TextBox18.Text = 0
                        TextBox6.Text = 0
                        DomainUpDown1.Text = 1
                        cler_datagrid()
                    ElseIf kk15 >= 0 Then
                        ' Existing invoice: header controls are filled from the last row, and both
                        ' labels are hidden.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        now_number_bill = Val(data_row15("bnumber"))
                        invoice_id1 = Val(data_row15("bnumber"))
                        old_orderz = Val(data_row15("orderz"))
                        TextBox2.Text = data_row15("acount")
                        TextBox7.Text = data_row15("scubnum")
                        TextBox3.Text = data_row15("declaration")
                        TextBox4.Text = data_row15("bill64")
                        TextBox9.Text = data_row15("bill65")
                        TextBox28.Text = data_row15("bill66")
                        TextBox15.Text = data_row15("bill46")
                        ' diskind picks the discount mode: 0 amount, 1 rate, 2 divide. close_lan
                        ' "2" gives English button text, while "1" and "3" give Arabic; any other
                        ' value leaves Button4's text as it was.
                        If data_row15("diskind") = 0 Then
                            RadioButton1.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم مبلغ"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم مبلغ"
                            End If

                        ElseIf data_row15("diskind") = 1 Then
                            RadioButton3.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم نسبة"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount rate"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم نسبة"
                            End If
                        ElseIf data_row15("diskind") = 2 Then
                            RadioButton4.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالتقسيم"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount divide"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالتقسيم"
                            End If
                        End If
                        ComboBox3.Text = data_row15("sum1")
                        DomainUpDown1.Text = data_row15("brank")
                        ToolStripComboBox3.Text = data_row15("agent")
                        TextBox1.Text = data_row15("amo2")
                        ComboBox2.Text = data_row15("place")
                        ComboBox13.Text = data_row15("bill25")
                        ToolStripComboBox2.Text = data_row15("bill40")
                        fff1 = data_row15("bill40")
                        fff2 = data_row15("place")
                        DateTimePicker1.Text = data_row15("bdate")
                        ComboBox6.Text = data_row15("ppu2")
                        now_orderz = data_row15("orderz")
                        ToolStripLabel3.Text = data_row15("bname")
                        TextBox40.Text = data_row15("bill3")
                        TextBox18.Text = data_row15("ppu4")
                        TextBox6.Text = data_row15("fdiscount")
                        TextBox8.Text = data_row15("transport")
                        Label25.Text = data_row15("amo5")
                        Label22.Text = data_row15("bill1")
                        Label2.Text = data_row15("ppu5")
                        TextBox17.Text = data_row15("price")
                        ' bill4 must hold text DateTime.Parse accepts; otherwise the exception
                        ' ends the load and is shown by the Catch below.
                        DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))
                        ' An empty bill43 falls back to bas249.
                        mtgh4 = data_row15("bill43")
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        End If
                        Dim b1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        ' first_update is only reset when scubnum is empty; otherwise it keeps its
                        ' earlier value.
                        If TextBox7.Text = "" Then
                            first_update = 0
                        End If
                        ' Rows are added ahead of filling so every index 0..kk15 exists. Example:
                        ' 10 lines (kk15 = 9) add 109 rows; 201 lines (kk15 = 200) add 50 and then
                        ' 300.
                        If kk15 > 150 Then
                            DataGridView1.Rows.Add(kk15 - 150)
                        End If

                        DataGridView1.Rows.Add(kk15 + 100)
                        ' One grid row per billt1 row, in the order the query returned them.
                        For i = 0 To kk15
                            data_row15 = data_set15.Tables(0).Rows(i)
                            DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                            DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")
                            DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")
                            DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                            DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                            DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill2")
                            DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill29")
                            DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill30")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")
                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")
                            ' The unit cell's choices come from the item's treetable1 record
                            ' (unite1 to unite3), and the saved unit is then selected. If the item
                            ' is not found, the cell gets no choices and no value.
                            Dim column As DataGridViewComboBoxCell = CType(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)
                            strsql11 = "select * from treetable1 where mname = @mname  "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                column.Dispose()
                                column.Items.Add(data_row11("unite1"))
                                column.Items.Add(data_row11("unite2"))
                                column.Items.Add(data_row11("unite3"))
                                column.Value = data_row15("unite")
                            End If
                            ' The same item record supplies the Column19 choices from trem25,
                            ' trem28 and trem29, with the saved bill27 selected.
                            Dim column2 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)
                            strsql11 = "select * from treetable1 where  mname = @mname  "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                column2.Dispose()
                                column2.Items.Add(data_row11("trem25"))
                                column2.Items.Add(data_row11("trem28"))
                                column2.Items.Add(data_row11("trem29"))
                                column2.Value = data_row15("bill27")
                            End If

                            prii1 = data_row15("ppu")
                            ' The price is formatted with the countn format string and parsed
                            ' back, so the cell holds the price rounded to that format's
                            ' precision.
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            DataGridView1.Rows(i).Cells("Column8").Value = data_row15("discount")
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")

                            DataGridView1.Rows(i).Cells("Column29").Value = data_row15("sum4")
                            DataGridView1.Rows(i).Cells("Column43").Value = data_row15("bill55")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")
                            DataGridView1.Rows(i).Cells("Column44").Value = data_row15("bill98")
                            DataGridView1.Rows(i).Cells("Column49").Value = data_row15("bill99")
                            DataGridView1.Rows(i).Cells("Column55").Value = data_row15("bill100")
                            DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")
                            DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill26")
                            DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                            DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")
                            DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill28")
                            DataGridView1.Rows(i).Cells("Column24").Value = data_row15("carde")
                            DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill44")
                        Next
                    End If
                    ' lap_datagridveiw1 is called before the totals because the loop bound cr11
                    ' and the count shown from cr12 are read right after it.
                    lap_datagridveiw1()

                    mjmek = 0
                    ' mjmek adds Column3 and Column14 for rows 0 through cr11. Example: two rows
                    ' with 5+1 and 3+0 give 9.
                    For j = 0 To cr11
                        mjmek += DataGridView1.Rows(j).Cells("Column3").Value + DataGridView1.Rows(j).Cells("Column14").Value
                    Next

                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton10.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                Else
                    ' Reached only when billt1 has no rows at all; the new-invoice setup is left
                    ' to ToolStripButton1_Click.
                    ToolStripButton1_Click(sender, e)

                End If

                ' dao is raised only around the focus change and is reset straight after, so later
                ' calls load normally.
                add_fa = 1
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
                first = 0
            End If
            ' This choice runs after a load and also when dao was not 0; a bas764 value other than
            ' "0" or "1" runs neither routine.
            If bas764 = "0" Then
                qr02()
            ElseIf bas764 = "1" Then
                qr01()
            End If
        Catch ex As Exception
            ' Any failure, including a bad date or a missing column, stops the load at that point,
            ' and the controls keep whatever was filled so far.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            ' Runs on every path out of the Try block, including the early Exit Sub.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Enter runs Process4_Exited again, on top of the run that each text change already causes.
    ''' </summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        If e.KeyChar = vbCr Then
            Call Process4_Exited(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Every edit of TextBox10 runs Process4_Exited at once, so it runs once per typed character.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Call Process4_Exited(sender, e)
    End Sub
    ''' <summary>
    ''' A double-click checks column 0 of the current DataGridView2 row and then runs Button1_Click;
    ''' all errors are silently dropped.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        Try
            Dim u1 As Integer
            Try
                ' With no current row the index cannot be read, and row 0 is used instead.
                u1 = DataGridView2.CurrentRow.Index.ToString
            Catch ex As Exception
                u1 = 0
            End Try
            DataGridView2.Rows(u1).Cells(0).Value = True
            Call Button1_Click(sender, e)
        Catch aa As Exception
        End Try
    End Sub
    Private Sub DataGridView2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DataGridView2.KeyPress
        Try
            If e.KeyChar = vbCr Then
                Dim u1 As Integer
                Try
                    ' Enter uses the row one above the current one, clamped at 0. Example: current
                    ' row 3 checks row 2; current row 0 checks row 0.
                    u1 = DataGridView2.CurrentRow.Index.ToString - 1
                    If u1 < 0 Then u1 = 0
                Catch ex As Exception
                    u1 = 0
                End Try

                DataGridView2.Rows(u1).Cells(0).Value = True
                Call Button1_Click(sender, e)
            ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                ' Escape runs Button2_Click.
                Call Button2_Click(sender, e)
            Else
                ' Any other key sends focus back to TextBox10 with the caret at the end, so typing
                ' continues in the search box.
                TextBox10.Select()
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
            End If
        Catch aa As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets txt_62 to the trem24 of a treetable1 record whose trem2 contains t1 and whose mchek is
    ''' 1, 4, 5 or 6. It sets "" when nothing matches.
    ''' </summary>
    Public Sub inport_tabeea(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so each mchek test is paired with its own trem2 test.
            ' Because t1 sits inside LIKE wildcards, any % or _ in it also acts as a wildcard.
            strSQL5 = "select * from treetable1 where mchek = 1 and trem2 like '%' + @t1 + '%' or mchek = 4 and trem2 like '%' + @t1 + '%' or mchek = 5 and trem2 like '%' + @t1 + '%' or mchek = 6 and trem2 like '%' + @t1 + '%' order by mfraction"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                ' Rows are ordered by mfraction and the last one is taken, so the match with the
                ' highest mfraction wins.
                data_row5 = data_set5.Tables(0).Rows(kk5)
                txt_62 = data_row5("trem24")

            Else
                txt_62 = ""
            End If
        Catch ex As Exception
            ' On a query error txt_62 is left unchanged and only the message is shown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4157")
        End Try
    End Sub

    Private Sub ToolStripMenuItem30_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem30.Click
        ' lap_datagridveiw1 runs first so that cr11 is current when it is read just below.
        lap_datagridveiw1()
        ' mow_data1_row is one past cr11.
        mow_data1_row = cr11 + 1
        Panel3.Visible = True
        Panel3.BringToFront()
        ' Panel3 is centred on the form's outer size. Example: a 600-high form and a 200-high
        ' panel give Top = 300 - 100 = 200.
        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
    End Sub
End Class
