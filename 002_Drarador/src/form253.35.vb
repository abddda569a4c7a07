Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class form253
    Inherits Form


    ''' <summary>
    ''' Opens invoice tt1 subject to the user's rank and, when ucda is "1", to ownership. An unknown
    ''' number yields a blank new invoice.
    ''' </summary>
    Sub Tyt(ByVal tt1 As String)
        Try
            Cursor = Cursors.WaitCursor
            ' Text that does not start with a number, zero and negative numbers all load nothing
            ' and leave the screen unchanged.
            If Val(tt1) < 1 Then
                Exit Sub
            End If
            first = "1"
            Cler_datagrid()
            first = "0"
            ' When ucda is "1", an invoice saved under another user's name is not shown. The user
            ' is moved to one of their own invoices, chosen by the btm direction.
            If ucda = "1" Then
                dd1 = Val(tt1)
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                ' If several rows share this number, the ownership check uses the last one.
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    If user_name <> data_row19.Item("bname") Then
                        If btm = "1" Then
                            ' Ascending order with the last row taken gives different picks: with
                            ' own invoices 3, 5 and 9 and a request for 6, btm "1" lands on 5
                            ' (nearest lower) and btm 2 lands on 9 (the highest, not the nearest
                            ' higher). Only invoices at or below the user's rank are candidates.
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                        ElseIf btm = 2 Then
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber"
                        End If
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            ' Exiting here comes before now_number_bill is reassigned, so the form
                            ' keeps pointing at the invoice that was already open.
                            Exit Sub
                        End If
                    End If
                End If

            Else
                ' Without the ownership rule only rank applies. An invoice ranked above the user
                ' is swapped for the nearest lower-numbered invoice of any owner that the user's
                ' rank allows.
                dd1 = Val(tt1)
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    If urank < data_row19.Item("brank") Then
                        strSQL20 = "select * from billt1 where bnumber < @bnumber and brank <= @brank order by bnumber"
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' now_number_bill changes only after the access checks above have passed or been
            ' skipped.
            now_number_bill = Val(tt1)
            dd = now_number_bill
            dd = Modify_num(dd)
            strSQL18 = "select top 1 * from billt1 order by bnumber DESC"
            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            ' Loading only goes ahead when billt1 has at least one row. On an empty table the
            ' screen is left as it was.
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)

                strsql15 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                ' No row for this number means a new invoice: the screen is reset to defaults and
                ' ToolStripButton2 is disabled.
                If kk15 < 0 Then
                    ToolStripLabel4.Visible = False
                    ToolStripLabel5.Visible = True
                    ToolStripButton2.Enabled = False

                    DateTimePicker1.Value = Now
                    ComboBox3.Text = bas42
                    ComboBox11.Text = bas377
                    TextBox1.Text = "1"
                    TextBox2.Text = ""
                    TextBox28.Text = ""
                    Label29.Text = "0"

                    TextBox7.Text = ""
                    TextBox43.Text = ""
                    TextBox44.Text = ""
                    Label111.Text = ""
                    TextBox3.Text = ""
                    TextBox15.Text = ""
                    TextBox4.Text = ""
                    ComboBox19.Text = ""
                    ToolStripLabel3.Text = user_name
                    ToolStripLabel9.Text = ""
                    Label22.Text = "0"
                    Label2.Text = "0"
                    Label26.Text = "0"
                    TextBox17.Text = "0"
                    TextBox8.Text = "0"
                    TextBox18.Text = "0"
                    TextBox6.Text = "0"
                    DomainUpDown1.Text = "1"
                    Label41.Text = "0"

                    Cler_datagrid()
                ElseIf kk15 >= 0 Then
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    ToolStripLabel5.Visible = False
                    ToolStripLabel4.Visible = False
                    now_number_bill = Val(data_row15.Item("bnumber"))
                    old_orderz = Val(data_row15.Item("orderz"))
                    ado = "1"
                    TextBox2.Text = data_row15.Item("acount")
                    TextBox20.Text = data_row15.Item("bill47")
                    ado = "0"
                    TextBox7.Text = data_row15.Item("scubnum")
                    TextBox3.Text = data_row15.Item("declaration")
                    TextBox43.Text = data_row15.Item("bill64")
                    TextBox44.Text = data_row15.Item("bill65")
                    TextBox28.Text = data_row15.Item("bill66")
                    TextBox15.Text = data_row15.Item("bill46")
                    ComboBox19.Text = data_row15.Item("bill7")
                    ' diskind 0, 1 and 2 map to RadioButton1, 3 and 4. close_lan "1" and "3" label
                    ' the button in Arabic and "2" in English. Any other diskind leaves both
                    ' untouched.
                    If data_row15.Item("diskind") = "0" Then
                        RadioButton1.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالقيمة"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالقيمة"
                        End If
                    ElseIf data_row15.Item("diskind") = "1" Then
                        RadioButton3.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالضرب"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount rate"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالضرب"
                        End If
                    ElseIf data_row15.Item("diskind") = 2 Then
                        RadioButton4.Checked = True
                        If close_lan = "1" Then
                            Button4.Text = "خصم بالتقسيم"
                        ElseIf close_lan = "2" Then
                            Button4.Text = "Discount divide"
                        ElseIf close_lan = "3" Then
                            Button4.Text = "خصم بالتقسيم"
                        End If
                    End If

                    ComboBox3.Text = data_row15.Item("sum1")
                    ComboBox11.Text = data_row15.Item("bill50")
                    DomainUpDown1.Text = data_row15.Item("brank")
                    ToolStripComboBox3.Text = data_row15.Item("agent")
                    TextBox1.Text = data_row15.Item("amo2")

                    ComboBox2.Text = data_row15.Item("place")
                    ComboBox13.Text = data_row15.Item("bill25")
                    ToolStripComboBox2.Text = data_row15.Item("bill40")
                    branch_A = data_row15.Item("bill40")
                    ToolStripComboBox4.Text = data_row15.Item("bill56")
                    branch_e = data_row15.Item("bill56")
                    ' bill41 is stored in Arabic and shown in the screen language. Other stored
                    ' values leave ComboBox14 as it was.
                    If data_row15.Item("bill41") = "أمر تسليم" Then
                        If close_lan = "1" Or close_lan = "3" Then ComboBox14.Text = "أمر تسليم"
                        If close_lan = "2" Then ComboBox14.Text = "Order Delivery"
                    ElseIf data_row15.Item("bill41") = "مباشر" Then
                        If close_lan = "1" Or close_lan = "3" Then ComboBox14.Text = "مباشر"
                        If close_lan = "2" Then ComboBox14.Text = "Direct"
                    End If
                    fff1 = data_row15.Item("bill40")
                    fff2 = data_row15.Item("place")
                    ToolStripButton10.Enabled = False
                    ' The Arabic payway or the English bill17 can match. Cash and credit load the
                    ' same list, card loads another, and any other value loads none.
                    If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                        dao = "1"
                        Lod_c4()
                    ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then
                        Lod_c12()
                    End If
                    ComboBox4.Text = data_row15.Item("opp_aco")
                    DateTimePicker1.Text = data_row15.Item("bdate")
                    ' Language "3" reads the same Arabic columns as "1"; only "2" uses the English
                    ' ones.
                    If close_lan = "1" Or close_lan = "3" Then ComboBox6.Text = data_row15.Item("ppu2")
                    If close_lan = "2" Then ComboBox6.Text = data_row15.Item("bill18")
                    now_orderz = data_row15.Item("orderz")
                    ToolStripLabel3.Text = data_row15.Item("bname")
                    ToolStripLabel9.Text = data_row15.Item("bill93")

                    ' text_40 is set to 2 before TextBox40 receives its saved value, so that order
                    ' must stay.
                    text_40 = 2
                    TextBox40.Text = data_row15.Item("bill3")

                    TextBox18.Text = data_row15.Item("ppu4")
                    TextBox6.Text = data_row15.Item("fdiscount")
                    TextBox8.Text = data_row15.Item("transport")
                    Label25.Text = data_row15.Item("amo5")
                    Label22.Text = data_row15.Item("bill1")
                    Label2.Text = data_row15.Item("ppu5")
                    TextBox17.Text = data_row15.Item("price")
                    DateTimePicker2.Text = data_row15.Item("bill4")
                    TextBox4.Text = data_row15.Item("bill13")
                    TextBox11.Text = data_row15.Item("bill34")
                    TextBox12.Text = data_row15.Item("bill35")
                    TextBox13.Text = data_row15.Item("bill36")
                    DateTimePicker4.Text = data_row15.Item("bill37")
                    DateTimePicker3.Text = data_row15.Item("bill38")
                    TextBox14.Text = data_row15.Item("bill39")
                    mtgh4 = data_row15.Item("bill43")
                    ' An empty saved bill43 falls back to bas249.
                    If mtgh4 = "" Then
                        mtgh4 = bas249
                    End If
                    If close_lan = "1" Then
                        ComboBox1.Text = data_row15.Item("payway")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = data_row15.Item("bill17")
                    ElseIf close_lan = "3" Then
                        ComboBox1.Text = data_row15.Item("payway")
                    End If
                    If close_lan = "1" Then
                        ComboBox12.Text = data_row15.Item("bill19")
                    ElseIf close_lan = "2" Then
                        ComboBox12.Text = data_row15.Item("bill20")
                    ElseIf close_lan = "3" Then
                        ComboBox12.Text = data_row15.Item("bill19")
                    End If
                    TextBox9.Text = data_row15.Item("bill22")
                    Label41.Text = data_row15.Item("bill10")
                    ' bill11 selects the payment state. "1" with a matching payment row gives depk
                    ' 2 and that row's currency and date. "1" without one gives depk "1" and empty
                    ' values. "0" gives depk "0". Any other value leaves depk, acc11 and dt2 as
                    ' they were.
                    If data_row15.Item("bill11") = "1" Then
                        Dim x As String = "t"
                        ' The payment table name is Modify_table applied three times to d_payment.
                        ' Keep the call count when changing this.
                        paypay = Modify_table(d_payment)
                        paypay = Modify_table(paypay)
                        paypay = Modify_table(paypay)
                        strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & x & "'"
                        data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                        data_set12 = New DataSet
                        data_adapter12.Fill(data_set12)
                        kk12 = data_set12.Tables(0).Rows.Count - 1
                        If kk12 >= 0 Then
                            data_row12 = data_set12.Tables(0).Rows(kk12)
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15.Item("bill10")
                            depk = 2
                            acc11 = data_row12.Item("amla")
                            dt2 = data_row12.Item("dedate")
                        Else
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = data_row15.Item("bill10")
                            depk = "1"
                            acc11 = ""
                            dt2 = ""
                        End If
                    ElseIf data_row15.Item("bill11") = "0" Then
                        depk = "0"
                        acc11 = ""
                        dt2 = ""
                        Label99.Text = TextBox17.Text
                        TextBox16.Text = "0"
                    End If
                    ' Prev receives the invoice date as text in yyyy/MM/dd form, not the picker's
                    ' display format.
                    Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    Prev(TextBox2.Text.Trim, dt1, ComboBox3.Text, now_orderz)
                    If TextBox7.Text = "" Then
                        first_update = "0"
                    End If

                    dooo_103 = 2
                    ' Space for every line plus 49 spare rows: 3 saved lines give kk15 = 2, so 52
                    ' rows are added. They are added after the grid was cleared at the start.
                    DataGridView1.Rows.Add(kk15 + 50)
                    dooo_103 = 1
                    Coloring_rows_DataGridView(DataGridView1)
                    AutoNumberDataGridRows(DataGridView1)
                    ' Pending window messages run here, between sizing the grid and filling it.
                    System.Windows.Forms.Application.DoEvents()
                    For i = 0 To kk15
                        data_row15 = data_set15.Tables(0).Rows(i)
                        DataGridView1.Rows(i).Cells("Column27").Value = data_row15.Item("bill68")
                        DataGridView1.Rows(i).Cells("Column1").Value = data_row15.Item("amo1")
                        DataGridView1.Rows(i).Cells("Column2").Value = data_row15.Item("ppu1")
                        DataGridView1.Rows(i).Cells("Column15").Value = data_row15.Item("bill12")
                        DataGridView1.Rows(i).Cells("Column12").Value = data_row15.Item("sum2")
                        DataGridView1.Rows(i).Cells("Column13").Value = data_row15.Item("amo3")
                        DataGridView1.Rows(i).Cells("Column21").Value = data_row15.Item("bill2")
                        DataGridView1.Rows(i).Cells("Column56").Value = data_row15.Item("bill106")
                        DataGridView1.Rows(i).Cells("Column22").Value = data_row15.Item("bill29")
                        DataGridView1.Rows(i).Cells("Column23").Value = data_row15.Item("bill30")
                        DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")
                        DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")
                        ' Each line's unit list is refilled from the treetable1 row for its item
                        ' name, taking the last match. The saved unit is assigned after the items
                        ' are added because a combo cell's value has to be one of its items. If no
                        ' item matches, the cell keeps no list.
                        Dim mm = CType(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            mm.Dispose()
                            mm.Items.Add(data_row11.Item("unite1"))
                            mm.Items.Add(data_row11.Item("unite2"))
                            mm.Items.Add(data_row11.Item("unite3"))
                            mm.Value = data_row15.Item("unite")
                        End If

                        Dim mm4 = CType(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)
                        strsql11 = "select * from treetable1 where mname = @mname "
                        data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                        data_set11 = New DataSet
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        If kk11 >= 0 Then
                            data_row11 = data_set11.Tables(0).Rows(kk11)
                            mm4.Dispose()
                            mm4.Items.Add(data_row11.Item("trem25"))
                            mm4.Items.Add(data_row11.Item("trem28"))
                            mm4.Items.Add(data_row11.Item("trem29"))
                            mm4.Value = data_row15.Item("bill27")
                        End If
                        prii1 = data_row15.Item("ppu")
                        ' dg_doo is set to 2 before each write, not once per line. New computed
                        ' columns here should follow the same pattern.
                        dg_doo = 2
                        ' The price is formatted with countn and parsed back, so it is rounded to
                        ' that format. With countn "0.00", 7.126 becomes 7.13.
                        DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15.Item("discount"))
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column29").Value = data_row15.Item("sum4")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column43").Value = data_row15.Item("amo5")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")

                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column44").Value = data_row15.Item("bill98")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column49").Value = data_row15.Item("bill99")
                        dg_doo = 2
                        DataGridView1.Rows(i).Cells("Column55").Value = data_row15.Item("bill100")
                        ' A line with an empty v_end shows today's date rather than a blank.
                        If data_row15.Item("v_end").ToString.Trim = "" Then
                            DataGridView1.Rows(i).Cells("Column17").Value = Date.Now
                        Else
                            DataGridView1.Rows(i).Cells("Column17").Value = data_row15.Item("v_end")
                        End If
                        DataGridView1.Rows(i).Cells("Column11").Value = data_row15.Item("s_house")
                        DataGridView1.Rows(i).Cells("Column18").Value = data_row15.Item("bill26")

                        DataGridView1.Rows(i).Cells("Column5").Value = data_row15.Item("bill5")
                        DataGridView1.Rows(i).Cells("Column6").Value = data_row15.Item("bill6")
                        DataGridView1.Rows(i).Cells("Column20").Value = data_row15.Item("bill28")
                        DataGridView1.Rows(i).Cells("Column24").Value = data_row15.Item("carde")
                        DataGridView1.Rows(i).Cells("Column25").Value = data_row15.Item("bill44")
                        DataGridView1.Rows(i).Cells("Column26").Value = data_row15.Item("bill57")
                        ' Column28 is always blank after loading; nothing from the saved line goes
                        ' into it.
                        DataGridView1.Rows(i).Cells("Column28").Value = ""
                    Next
                End If
                Label22.Text = data_row15.Item("bill1")
                TextBox40.Text = data_row15.Item("bill3")
                Lap_datagridveiw1()
                mjmek = "0"
                ' The loop bound cr11 is read after Lap_datagridveiw1 has run. Each row adds
                ' Column3 plus Column14, so rows (2, 1) and (4, 0) give 7.
                For ii = 0 To cr11
                    mjmek = mjmek + DataGridView1.Rows(ii).Cells("Column3").Value + DataGridView1.Rows(ii).Cells("Column14").Value
                Next
                Label48.Text = cr12
                Label216.Text = mjmek

                ToolStripMenuItem14.Enabled = True
                ToolStripButton3.Enabled = True
                ToolStripMenuItem24.Enabled = True
                ToolStripButton14.Enabled = True
                ToolStripButton13.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripMenuItem26.Enabled = True

                add_fa = "0"
                ToolStripButton10.Enabled = False
                ' dao is "1" only while focus moves to TextBox3, then set back to "0".
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"

            End If
        Catch ex As Exception
            ' A failure part-way leaves whatever was already filled on screen. Nothing loaded
            ' before the error is undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            ' This also runs on every Exit Sub inside the Try, so no return path leaves the wait
            ' cursor showing.
            Cursor = Cursors.Default
        End Try
    End Sub


End Class
