' Reloads the invoice whose number is in ToolStripTextBox1 into the form when Process3 exits. The
' work runs only while dao is "0", and it goes in three steps. First, the requested number may be
' redirected to an invoice the current user may see. Then the header fields and the grid lines are
' filled from every bill3 row with that number, with treetable1 supplying the unit choices for
' each line. Last, totals are set and qr01 or qr02 runs. Form-level fields such as dao, first,
' now_number_bill, dd and the numbered adapters and datasets carry state between this handler and
' the routines it calls.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.IO.File

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        ' Becomes True only once the load block is entered, so the Catch resets dao only for a run
        ' that may have changed it.
        Dim loadStarted As Boolean = False
        Try
            If dao = "0" Then
                loadStarted = True

                Me.Cursor = Cursors.WaitCursor

                ' A blank, zero or negative number leaves without loading anything. The Finally
                ' block still restores the cursor.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then Exit Sub


                ' first is "1" only while the grid is cleared, then goes back to "0".
                first = "1"
                Cler_datagrid()
                first = "0"

                ' When ucda is "1", access depends on ownership (bname). Otherwise it depends on
                ' rank (brank against urank). In both cases the requested number may be replaced
                ' by the nearest invoice the user may open.
                If ucda = "1" Then
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from bill3 where bnumber = @dd "
                    data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    ' All rows of one invoice share bnumber, so the last row is enough to read its
                    ' owner or rank. kk19 is -1 when the number does not exist, and then no
                    ' redirect happens.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Only an invoice owned by another user triggers the search. btm "1"
                        ' searches downward from dd and btm "2" searches upward, always among the
                        ' user's own invoices with brank not above urank.
                        If user_name <> data_row19("bname") Then

                            If btm = "1" Then
                                strSQL20 = "select * from bill3 where bname = @user_name " _
                                   & "and bnumber < @dd and brank <= @urank order by bnumber"


                            ElseIf btm = "2" Then
                                strSQL20 = "select * from bill3 where bname = @user_name " _
                                   & "and bnumber > @dd and brank <= @urank order by bnumber desc"
                            End If


                            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@user_name", user_name)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            ' The order is ascending for btm "1" and descending for btm "2", so
                            ' the last row is the nearest matching number. Example: dd = 50 and
                            ' own invoices 10, 20, 40 gives 40. Own invoices 60, 70 with btm "2"
                            ' gives 60.
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                ' No permitted invoice: the number is restored and, as the grid
                                ' was already cleared above, that invoice is loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If

                    End If

                Else

                    ' In this branch ownership is ignored. Only an invoice whose brank is above
                    ' the user's urank is redirected.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from bill3 where bnumber = @dd "
                    data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        If urank < data_row19("brank") Then
                            ' The search is ascending, so the last row is the highest permitted
                            ' number below dd. Example: dd = 30, and permitted invoices 5 and 12,
                            ' gives 12.
                            strSQL20 = "select * from bill3 where bnumber < @dd and brank <= @urank order by bnumber"
                            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If

                        End If
                    End If
                End If
                ' From here the number in the text box is final, whether redirected or not.
                ' now_number_bill and dd are set from it for the queries below.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)

                strSQL18 = "select top 2 * from bill3 order by bnumber DESC"
                data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill

                    update_bill3()


                    strsql15 = "select * from bill3 where bnumber = @dd "
                    data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows for dd means a number with no saved invoice. The form is reset to an
                    ' empty invoice owned by user_name, with counters at "0" and quantity "1".
                    If kk15 < 0 Then
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        TextBox1.Text = "1"
                        TextBox2.Text = ""
                        Label29.Text = "0"
                        TextBox7.Text = ""
                        TextBox3.Text = ""
                        TextBox15.Text = ""
                        ComboBox19.Text = ""
                        ToolStripLabel3.Text = user_name
                        Label2.Text = "0"
                        Label47.Text = "0"
                        TextBox8.Text = "0"
                        TextBox18.Text = "0"
                        TextBox6.Text = "0"
                        DomainUpDown1.Text = "1"
                        Label22.Text = "0"
                        TextBox40.Text = "0"
                        Label26.Text = 0
                        Label25.Text = "0"
                        TextBox41.Text = "0"
                        TextBox6.Text = "0"
                        TextBox17.Text = "0"
                        TextBox4.Text = ""
                        Label41.Text = "0"

                        Label41.Visible = False
                        Label42.Visible = False
                        ' close_lan "1" or "3" and close_lan "2" each give ComboBox1 its own
                        ' position. Any other value leaves it where it is, though the size below
                        ' is always set.
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox1.Location = New Point(4, 125)
                        ElseIf close_lan = "2" Then
                            ComboBox1.Location = New Point(827, 128)
                        End If

                        ComboBox1.Size = New System.Drawing.Size(203, 27)
                        TextBox4.Text = ""

                        Cler_datagrid()
                    ElseIf kk15 >= 0 Then
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        now_number_bill = Val(data_row15("bnumber"))
                        old_orderz = Val(data_row15("orderz"))

                        ' ado is "1" only while TextBox2 and TextBox20 are assigned. Any handler
                        ' those assignments raise can read that flag.
                        ado = "1"

                        TextBox2.Text = data_row15("acount")
                        TextBox20.Text = data_row15("bill47")

                        ado = "0"
                        TextBox7.Text = data_row15("scubnum")
                        TextBox3.Text = data_row15("declaration")
                        TextBox15.Text = data_row15("bill46")
                        ComboBox19.Text = data_row15("bill7")
                        ComboBox14.Text = data_row15("bill61")
                        ' diskind "0", "1" and "2" select the discount radio button and Button4's
                        ' caption. close_lan "2" gives the English caption, and "1" or "3" the
                        ' Arabic one. Any other diskind changes neither.
                        If data_row15("diskind") = "0" Then
                            RadioButton1.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالقيمة"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالقيمة"
                            End If
                        ElseIf data_row15("diskind") = "1" Then
                            RadioButton3.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالضرب"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount rate"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالضرب"
                            End If
                        ElseIf data_row15("diskind") = "2" Then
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
                        ComboBox11.Text = data_row15("bill50")
                        DomainUpDown1.Text = data_row15("brank")

                        ToolStripComboBox3.Text = data_row15("agent")
                        TextBox1.Text = data_row15("amo2")

                        ComboBox2.Text = data_row15("place")
                        ComboBox13.Text = data_row15("bill25")
                        ToolStripComboBox2.Text = data_row15("bill40")
                        ToolStripComboBox4.Text = data_row15("bill56")

                        ' fff1 and fff2 keep the loaded bill40 and place values apart from the
                        ' combo boxes, which the user may edit later.
                        fff1 = data_row15("bill40")
                        fff2 = data_row15("place")


                        ' The Arabic payway column and the English bill17 column are both checked.
                        ' Cash and credit take the same path and set dao to "1". Card calls
                        ' Lod_c12 and leaves dao as it is.
                        If data_row15("payway") = "نقدي" Or data_row15("bill17") = "Cash" Then
                            dao = "1"
                            Lod_c4()
                        ElseIf data_row15("payway") = "آجل" Or data_row15("bill17") = "Credit" Then
                            dao = "1"
                            Lod_c4()
                        ElseIf data_row15("payway") = "بطاقة" Or data_row15("bill17") = "card" Then
                            Lod_c12()
                        End If

                        ComboBox4.Text = data_row15("opp_aco")
                        DateTimePicker1.Text = data_row15("bdate")

                        ' close_lan "2" reads the English columns (bill18, bill17, bill20) and the
                        ' other languages read the Arabic ones (ppu2, payway, bill19).
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox6.Text = data_row15("ppu2")
                        ElseIf close_lan = "2" Then
                            ComboBox6.Text = data_row15("bill18")
                        End If
                        now_orderz = data_row15("orderz")
                        ToolStripLabel3.Text = data_row15("bname")
                        ComboBox7.Text = data_row15("m_center")
                        ComboBox8.Text = data_row15("m_discount")
                        ComboBox9.Text = data_row15("m_tran")

                        ComboBox10.Text = data_row15("amo4")
                        TextBox18.Text = data_row15("ppu4")
                        TextBox8.Text = data_row15("transport")

                        Label22.Text = data_row15("bill1")
                        TextBox40.Text = data_row15("bill3")
                        ' Label26 is bill1 minus bill3, and TextBox41 adds amo5 to that. Example:
                        ' bill1 = 100, bill3 = 15 and amo5 = 5 give 85 and then 90.
                        Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                        Label25.Text = data_row15("amo5")
                        TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                        TextBox6.Text = data_row15("fdiscount")
                        TextBox17.Text = data_row15("price")
                        Label2.Text = data_row15("ppu5")
                        Label47.Text = data_row15("sum5")
                        TextBox4.Text = data_row15("bill60")

                        ' An unparseable bill4 value throws here. The Catch then reports it, and
                        ' the fields below stay as they were.
                        DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))

                        mtgh4 = data_row15("bill43")

                        If close_lan = "1" Then
                            ComboBox1.Text = data_row15("payway")
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = data_row15("bill17")
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = data_row15("payway")
                        End If

                        If close_lan = "1" Then
                            ComboBox12.Text = data_row15("bill19")
                        ElseIf close_lan = "2" Then
                            ComboBox12.Text = data_row15("bill20")
                        ElseIf close_lan = "3" Then
                            ComboBox12.Text = data_row15("bill19")
                        End If
                        TextBox9.Text = data_row15("bill22")


                        ' The invoice date is passed to Prev as text in year/month/day form,
                        ' together with the account, sum1 and the order number.
                        tss15 = Format(
                                       DateTimePicker1.Value, "yyyy/MM/dd")


                        Prev(TextBox2.Text.Trim, tss15, ComboBox3.Text, now_orderz)


                        ' An empty TextBox7 resets first_update to "0". Otherwise first_update
                        ' keeps its current value.
                        If TextBox7.Text = "" Then first_update = "0"

                        If kk15 > 150 Then
                            Me.DataGridView1.Rows.Add(kk15 - 150)
                        End If

                        Me.DataGridView1.Rows.Add(kk15 + 100)

                        ' Each bill3 row becomes one grid line at the same index, so row i of the
                        ' dataset fills grid row i.
                        For i = 0 To kk15

                            data_row15 = data_set15.Tables(0).Rows(i)
                            Me.DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                            Me.DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")
                            Me.DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")
                            Me.DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                            Me.DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                            Me.DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill2")
                            Me.DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill29")
                            Me.DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill30")

                            Me.DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")
                            Me.DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")

                            ' The unit choices for a line come from the treetable1 entry whose
                            ' mname equals the line's ppu1. The saved unit is then selected. With
                            ' no such entry the combo cell keeps no new items and no value.
                            Dim dc As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                            strsql11 = "select * from treetable1 where mname = @mname  "
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                dc.Dispose()
                                dc.Items.Add(data_row11("unite1"))
                                dc.Items.Add(data_row11("unite2"))
                                dc.Items.Add(data_row11("unite3"))
                                dc.Value = data_row15("unite")
                            End If

                            ' The same lookup is repeated to fill Column19 with the trem25, trem28
                            ' and trem29 choices. The line's bill27 value is then selected.
                            Dim dc1 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                            strsql11 = "select * from treetable1 where  mname = @mname  "
                            data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                dc1.Dispose()

                                dc1.Items.Add(data_row11("trem25"))
                                dc1.Items.Add(data_row11("trem28"))
                                dc1.Items.Add(data_row11("trem29"))


                                dc1.Value = data_row15("bill27")
                            End If

                            prii1 = data_row15("ppu")


                            ' The price is formatted with the format string in countn and
                            ' converted back, so the cell holds the value rounded as that format
                            ' shows it.
                            Me.DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))

                            Me.DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15("discount"))
                            Me.DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")
                            Me.DataGridView1.Rows(i).Cells("Column29").Value = data_row15("sum4")
                            Me.DataGridView1.Rows(i).Cells("Column43").Value = data_row15("bill55")
                            Me.DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")
                            ' An empty expiry (v_end) is shown as the current date and time rather
                            ' than left blank.
                            If data_row15("v_end").ToString.Trim = "" Then
                                Me.DataGridView1.Rows(i).Cells("Column17").Value = Date.Now
                            Else
                                Me.DataGridView1.Rows(i).Cells("Column17").Value = data_row15("v_end")
                            End If


                            Me.DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")
                            Me.DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill26")


                            Me.DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                            Me.DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")
                            Me.DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill28")
                            Me.DataGridView1.Rows(i).Cells("Column24").Value = data_row15("carde")
                            Me.DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill44")


                        Next

                    End If


                    ' Lap_datagridveiw1 runs after all lines are in place and before cr11 and cr12
                    ' are read below.
                    Lap_datagridveiw1()

                    mjmek = "0"
                    ' mjmek adds Column3 and Column14 over grid rows 0 to cr11. Label216 shows the
                    ' total, and Label48 shows cr12.
                    For i = 0 To cr11
                        mjmek = mjmek + DataGridView1.Rows(i).Cells("Column3").Value + DataGridView1.Rows(i).Cells("Column14").Value


                    Next


                    Label48.Text = cr12
                    Label216.Text = mjmek

                    ' These menu items and buttons are enabled only after an invoice number was
                    ' processed against a non-empty bill3.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton12.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True

                Else

                    ' With no invoice in bill3 at all, the ToolStripButton1 click handler runs
                    ' with this event's sender and arguments.
                    ToolStripButton1_Click(sender, e)

                End If

                add_fa = "1"
                ' dao is "1" only while focus moves to TextBox3, so a nested run of this handler
                ' during those calls skips loading. It is "0" again once focus is set.
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()

                dao = "0"

                ' Row colours and row numbers are set after the grid holds its final lines.
                Call Coloring_rows_DataGridView(DataGridView1)
                Call AutoNumberDataGridRows(DataGridView1)

                first = "0"
            End If

            ' qr02 or qr01 runs after every Exited event, loaded or not, chosen by bas764.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
            If loadStarted Then dao = "0"

        Finally

            ' Restores the normal cursor on every exit, including the early Exit Sub and
            ' exceptions.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
