' Sales-invoice screen logic for form253. It shares state with the rest of the program through
' module-level variables such as now_number_bill, old_orderz, depk, cr11 and the card fields. Tyt
' loads one invoice by number: it first moves a user who may not see that invoice to the nearest
' one they may, then fills the header controls and one grid row per saved row. Upd re-saves what
' Tyt opened, so it needs the values Tyt sets: it deletes the invoice's rows in bill2, material
' tables, account tables and the daily journal, then writes them again from the grid. The print
' button looks up the invoice printer in drarador014 and rebuilds a QR image: either the
' tag-length-value Base64 code of qr02, built through convertTohex, StrToHex and HexToBase64,
' which pass the byte count in decValue, or the readable text of qr01.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO
Imports ZXing
Imports ZXing.QrCode.Internal
Imports System.Drawing.Printing

Partial Public Class form253
    Inherits Form


    ''' <summary>
    ''' Shows invoice tt1 in the form. The number is checked against the user's rights and may be
    ''' replaced by a permitted neighbour. Then the billt1 rows saved under it are read: no rows
    ''' means a fresh invoice with default header values; otherwise the header comes from the last
    ''' row and the grid from every row. A full load leaves now_number_bill, old_orderz, now_orderz,
    ''' depk, acc11, dt2 and mtgh4 set for Upd and the print routines.
    ''' </summary>
    Sub Tyt(ByVal tt1 As String)
        Try
            Cursor = Cursors.WaitCursor
            ' Val turns text that does not start with a number into 0. A blank, non-numeric or
            ' zero entry therefore leaves without touching the form, and the Finally block still
            ' restores the cursor.
            If Val(tt1) < 1 Then
                Exit Sub
            End If
            ' first is "1" while Cler_datagrid empties the grid and goes back to "0" right after;
            ' it is set to "0" once more at the end of a full load.
            first = "1"
            Cler_datagrid()
            first = "0"
            ' With ucda "1" the check is on ownership: an invoice saved under another user name is
            ' swapped for one of the user's own. Otherwise the check below is on rank only.
            If ucda = "1" Then
                dd1 = Val(tt1)
                ' Every bnumber comparison in this form uses the Modify_num form of the number.
                ' Upd deletes and writes bill2 rows with the same form, so the two must stay in
                ' step.
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                ' kk19 is the index of the last row, or -1 when the number has no rows. A number
                ' with no rows skips the ownership test and later loads as a new invoice.
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' Only the last row's bname is compared with the logged-in user.
                    If user_name <> data_row19.Item("bname") Then
                        If btm = "1" Then
                            ' The last row is taken: with own invoices 3, 5, 8 and 9 and a request
                            ' for 6, btm "1" (ascending) lands on 5 (nearest lower) and btm 2
                            ' (descending) on 8 (nearest higher). Only invoices at or below the
                            ' user's rank are candidates.
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                        ElseIf btm = 2 Then
                            strSQL20 = "select * from billt1 where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                        End If
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        ' If(value, "") hands AddWithValue an empty string in place of Nothing for
                        ' the user name, number and rank.
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(user_name, ""))
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(urank, ""))
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        ' As in the btm example above, the last row of the ordered result is the
                        ' nearest permitted invoice. Its number replaces both the toolbar text and
                        ' tt1, so everything below loads that invoice instead of the one asked
                        ' for.
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            ' With no permitted invoice in that direction, the toolbar box is set
                            ' back to now_number_bill (the invoice shown before the request) and
                            ' the load stops.
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If

            Else
                ' Without ucda "1", any invoice whose brank is not above the user's urank may be
                ' opened, whoever saved it.
                dd1 = Val(tt1)
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' An invoice ranked above the user sends the request to the nearest lower
                    ' invoice whose brank is within urank. Example: invoices 3 (brank 1), 5 (brank
                    ' 3), 7 (brank 1) and 8 (brank 3), urank 2, request for 8. The query returns 3
                    ' and 7 in ascending order, and the last row, 7, is shown.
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
                            tt1 = ToolStripTextBox1.Text
                        Else
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' From here tt1 holds the number finally chosen: the one typed, or the one the checks
            ' moved to.
            now_number_bill = Val(tt1)
            dd = now_number_bill
            dd = Modify_num(dd)
            ' The newest invoice is read only to test that billt1 has any row. With an empty table
            ' the whole load below is skipped, and only the grid clearing above has happened.
            strSQL18 = "select top 1 * from billt1 order by bnumber DESC"
            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)

                ' billt1 holds one row per saved line, so kk15 + 1 is the number of lines the grid
                ' receives.
                strsql15 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                ' No rows under this number, so the form is set up for a new invoice.
                ' ToolStripLabel5 is shown and ToolStripButton2 disabled. The date is today,
                ' ComboBox3 gets bas42 and ComboBox11 gets bas377, and every total, account and
                ' note field is emptied or zeroed.
                If kk15 < 0 Then
                    ToolStripLabel4.Visible = False
                    ToolStripLabel5.Visible = True
                    ToolStripButton2.Enabled = False

                    DateTimePicker1.Value = Now
                    ComboBox3.Text = bas42
                    ComboBox11.Text = bas377
                    ' TextBox1 multiplies the amounts Upd posts (tq2 is TextBox17 times TextBox1,
                    ' for example), so "1" leaves them unchanged.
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
                    ' A new invoice is shown under the current user; a saved one shows its stored
                    ' bname instead.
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
                    ' Header fields come from the last row read. data_row15 is reused as the row
                    ' variable of the grid loop further down.
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    ToolStripLabel5.Visible = False
                    ToolStripLabel4.Visible = False
                    ' now_number_bill takes the number as stored, which Upd then uses as the key
                    ' for all its deletes and inserts.
                    now_number_bill = Val(data_row15.Item("bnumber"))
                    ' old_orderz keeps the saved order key. Upd falls back to it to find the bill2
                    ' rows and writes it into every rewritten row, so the invoice keeps its order
                    ' key across edits.
                    old_orderz = Val(data_row15.Item("orderz"))
                    ' ado is "1" only while the account and bill47 boxes are filled, then goes
                    ' back to "0".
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
                    ' diskind selects the discount mode: "0" by value with RadioButton1, "1" by
                    ' rate with RadioButton3, 2 by division with RadioButton4. Button4's caption
                    ' follows close_lan: Arabic for "1" and "3", English for "2". Upd turns the
                    ' checked radio button back into d2 with the same three values.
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

                    ' ComboBox3 is the value Upd compares with bas42 to decide whether line
                    ' amounts are multiplied by TextBox1.
                    ComboBox3.Text = data_row15.Item("sum1")
                    ComboBox11.Text = data_row15.Item("bill50")
                    ' DomainUpDown1 shows the invoice's brank, the value the rank checks above
                    ' compare with urank. Upd writes it back with every row.
                    DomainUpDown1.Text = data_row15.Item("brank")
                    ToolStripComboBox3.Text = data_row15.Item("agent")
                    TextBox1.Text = data_row15.Item("amo2")

                    ComboBox2.Text = data_row15.Item("place")
                    ComboBox13.Text = data_row15.Item("bill25")
                    ToolStripComboBox2.Text = data_row15.Item("bill40")
                    ' branch_A and branch_e keep the saved bill40 and bill56 beside the two branch
                    ' combo boxes, which the user may change afterwards.
                    branch_A = data_row15.Item("bill40")
                    ToolStripComboBox4.Text = data_row15.Item("bill56")
                    branch_e = data_row15.Item("bill56")
                    ' bill41 is stored in Arabic. The combo box shows the Arabic text for
                    ' close_lan "1" and "3" and an English text for "2"; a stored value matching
                    ' neither leaves ComboBox14 as it was.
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
                    ' The payment way is matched in either stored language: payway holds the
                    ' Arabic text, bill17 the English one. Cash and credit both raise dao and call
                    ' Lod_c4; card calls Lod_c12. dao stays "1" until the focus step near the end
                    ' of the load.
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
                    ' The Arabic-language modes read ppu2 and the English mode reads bill18 into
                    ' the same combo box.
                    If close_lan = "1" Or close_lan = "3" Then ComboBox6.Text = data_row15.Item("ppu2")
                    If close_lan = "2" Then ComboBox6.Text = data_row15.Item("bill18")
                    ' now_orderz is handed to Prev below, together with the customer account, the
                    ' date and ComboBox3.
                    now_orderz = data_row15.Item("orderz")
                    ToolStripLabel3.Text = data_row15.Item("bname")
                    ToolStripLabel9.Text = data_row15.Item("bill93")

                    text_40 = 2
                    TextBox40.Text = data_row15.Item("bill3")

                    TextBox18.Text = data_row15.Item("ppu4")
                    TextBox6.Text = data_row15.Item("fdiscount")
                    TextBox8.Text = data_row15.Item("transport")
                    Label25.Text = data_row15.Item("amo5")
                    Label22.Text = data_row15.Item("bill1")
                    Label2.Text = data_row15.Item("ppu5")
                    TextBox17.Text = data_row15.Item("price")
                    ' DateTime.Parse throws on an empty or unparsable bill4 or bill38. The outer
                    ' Catch then shows the message, and the rest of the load, grid included, is
                    ' skipped.
                    DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                    TextBox4.Text = data_row15.Item("bill13")
                    TextBox11.Text = data_row15.Item("bill34")
                    TextBox12.Text = data_row15.Item("bill35")
                    TextBox13.Text = data_row15.Item("bill36")
                    DateTimePicker4.Text = data_row15.Item("bill37")
                    DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))
                    TextBox14.Text = data_row15.Item("bill39")
                    ' mtgh4 is the account Upd posts delivery-order costs to (as m_count4); an
                    ' empty stored value falls back to bas249.
                    mtgh4 = data_row15.Item("bill43")
                    If mtgh4 = "" Then
                        mtgh4 = bas249
                    End If
                    ' Payment way and card name come from the Arabic columns (payway, bill19) for
                    ' close_lan "1" and "3" and from the English ones (bill17, bill20) for "2".
                    ' Upd compares ComboBox1 with both spellings.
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
                    ' bill11 "1" marks an invoice with a first payment. The payment table is named
                    ' from d_payment passed three times through Modify_table. If it has a row with
                    ' price 't' for this number, depk becomes 2 and acc11 and dt2 take its amla
                    ' and dedate; otherwise depk is "1". In Upd, depk "1" posts TextBox16 as a
                    ' first payment in the i2 case and splits the card case into advance and
                    ' remainder; depk 2 leads to no payment entries there.
                    If data_row15.Item("bill11") = "1" Then
                        Dim x As String = "t"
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
                            ' Label99 keeps a copy of the invoice total in TextBox17; TextBox16
                            ' gets the first-payment amount saved in bill10.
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
                        ' No first payment: depk is "0", and acc11 and dt2 are emptied so nothing
                        ' from a previously opened invoice lingers in them.
                        depk = "0"
                        acc11 = ""
                        dt2 = ""
                        Label99.Text = TextBox17.Text
                        TextBox16.Text = "0"
                    End If
                    Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    ' Prev gets the trimmed customer account, the invoice date as yyyy/MM/dd,
                    ' ComboBox3 and now_orderz.
                    Prev(TextBox2.Text.Trim, dt1, ComboBox3.Text, now_orderz)
                    ' An empty TextBox7 sets first_update to "0"; a filled one leaves first_update
                    ' as it was.
                    If TextBox7.Text = "" Then
                        first_update = "0"
                    End If

                    ' dooo_103 is 2 only while the rows are added, then 1. kk15 + 50 rows are
                    ' added at once, 49 more than the invoice has lines, so new lines can be typed
                    ' in without the grid growing.
                    dooo_103 = 2
                    DataGridView1.Rows.Add(kk15 + 50)
                    dooo_103 = 1
                    Coloring_rows_DataGridView(DataGridView1)
                    AutoNumberDataGridRows(DataGridView1)
                    ' DoEvents lets the form repaint and handle pending messages before the
                    ' per-row fill, which runs two treetable1 queries per line.
                    System.Windows.Forms.Application.DoEvents()
                    ' Grid row i takes row i of the billt1 result. The query has no ORDER BY, so
                    ' lines appear in the order the server returns them.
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
                        ' The unit cell of each line is a combo box. Its list is the item's three
                        ' units from treetable1, found by the line's ppu1 name, and its value is
                        ' the saved unit. Without a treetable1 match the list stays as it is and
                        ' no unit is set.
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

                        ' Column19 is filled the same way from trem25, trem28 and trem29, with
                        ' bill27 as its value; the treetable1 query is run a second time for it.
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
                        ' The saved price goes through ToString with the countn pattern and back
                        ' to Double, so the cell holds it rounded the way countn shows it.
                        prii1 = data_row15.Item("ppu")
                        ' dg_doo is set to 2 again before each write to a price or amount cell, so
                        ' every one of these writes sees the value 2 whatever happens to dg_doo
                        ' between them.
                        dg_doo = 2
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
                        ' A line with no saved v_end gets the current date and time in Column17
                        ' rather than an empty cell.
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
                        DataGridView1.Rows(i).Cells("Column28").Value = ""
                    Next
                    ' Label22 and TextBox40 are written again after the loop from the last row, so
                    ' the last values they receive are the saved bill1 and bill3.
                    Label22.Text = data_row15.Item("bill1")
                    TextBox40.Text = data_row15.Item("bill3")
                End If
                ' Lap_datagridveiw1 is called before every loop over cr11 in this form. The loop
                ' below reads cr11 as the last line, and Label48 shows cr12.
                Lap_datagridveiw1()
                mjmek = "0"
                ' mjmek totals Column3 plus Column14 over rows 0 to cr11, the same pair Upd adds
                ' before scaling by the unit factor. Lines of 2 + 1 and 5 + 0 give 8 in Label216.
                For ii = 0 To cr11
                    mjmek = mjmek + DataGridView1.Rows(ii).Cells("Column3").Value + DataGridView1.Rows(ii).Cells("Column14").Value
                Next
                Label48.Text = cr12
                Label216.Text = mjmek

                ' These toolbar and menu items are enabled for a new number as well as a saved
                ' one, since this block runs in both cases.
                ToolStripMenuItem14.Enabled = True
                ToolStripButton3.Enabled = True
                ToolStripMenuItem24.Enabled = True
                ToolStripButton14.Enabled = True
                ToolStripButton13.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripMenuItem26.Enabled = True

                ' add_fa back to "0" and ToolStripButton10 disabled mark the screen as showing an
                ' opened invoice rather than one being added.
                add_fa = "0"
                ToolStripButton10.Enabled = False
                ' dao is raised while TextBox3 takes the focus and lowered right after; first is
                ' reset to "0" to mark the load as finished.
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"

            End If
        Catch ex As Exception
            ' Any failure reports ex.Message. The Finally restores the cursor, also on each Exit
            ' Sub taken inside the Try.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ' ---- Handlers and routines as in the sibling invoice named in each summary. ----

    ''' <summary>
    ''' The screen is set up by Process5_Exited (title, accounts, a new invoice), which Load calls
    ''' as Form217 and Form176 do; ttranim1 "rr" makes the grid edit on the first keystroke.
    ''' </summary>
    Private Sub form253_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ttranim1 = "rr" Then
            DataGridView1.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
        Process5_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' hoo is a one-shot flag set by the account picker: the picked name in uio goes into TextBox2
    ''' once, as in Form176 and Form115.
    ''' </summary>
    Private Sub form253_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If hoo = 1 Then
            TextBox2.Text = uio
            hoo = 0
        End If
    End Sub

    ''' <summary>
    ''' Logs the exit in libraa21, the counterpart of the "دخول" row Process5_Exited writes, as
    ''' Form115 and Form177 do; a logging failure never stops the close.
    ''' </summary>
    Private Sub form253_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The exit row carries today's date as yyyy/MM/dd, the time in 12-hour and 24-hour
            ' form, the user, the action and screen names in Arabic and English, the PC name, the
            ' IP address and tarkhname. The invoice field is left empty, unlike the edit row Upd
            ' writes.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فواتير المبيعات", "Sales invoices", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the returns made against this invoice (Form181); as in Form103.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim s As New Form181
        ' Val keeps only the leading number, so "125A" is passed as 125 and a non-numeric entry as
        ' 0.
        s.Label3.Text = Val(ToolStripTextBox1.Text.Trim)
        s.Label4.Text = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        s.Show()
    End Sub

    ''' <summary>
    ''' Spreads the amount in TextBox6 over the lines; as in Form103.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try
            Dim n1 As Decimal
            ' تقوم بحساب وقسمة اجمالي سعر المواد قيد الشراء
            Dim n = CDec(Val(TextBox6.Text.Trim))

            ' Zero, a negative or a non-numeric entry resets TextBox6 to "0" and spreads nothing.
            If n <= 0 Then

                TextBox6.Text = "0"

                Exit Sub
            End If
            ' Label22 is the total the lines are spread against. A zero total makes the Decimal
            ' division throw; the empty Catch swallows it and no cell changes.
            Dim currentas = CDec(Val(Label22.Text))
            ' n1 is the share per unit of price. Example: 10 spread over a total of 200 gives
            ' 0.05. A line priced 30 with quantity 2 gets 1.5 per unit in Column8 (3 in all); a
            ' line priced 70 with quantity 2 gets 3.5 (7 in all). The full 10 is used, and
            ' TextBox6 ends at 0.
            n1 = n / currentas

            ' Format with "n6" rounds the share to six decimals before it goes back into the
            ' Decimal.
            n1 = Format(n1, "n6")

            Lap_datagridveiw1()
            Dim distribute_iyal_tiatle As Decimal = "0"

            Dim i As Integer = "0"
            Dim r As Decimal
            For i = 0 To cr11
                r = CDec(Val(DataGridView1.Rows(i).Cells("Column7").Value)) * n1

                ' Each per-unit amount is rounded with countn before it is stored, so the amounts
                ' actually placed can add up to slightly more or less than n.
                r = Format(r, countn)
                DataGridView1.Rows(i).Cells("Column8").Value = r

                distribute_iyal_tiatle = distribute_iyal_tiatle + (r * Val(DataGridView1.Rows(i).Cells("Column3").Value))

            Next
            ' TextBox6 keeps what is left after the rounded amounts (0 when they add up exactly),
            ' so a second click spreads only the remainder.
            TextBox6.Text = n - distribute_iyal_tiatle
            Refdata()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the lines as a purchase request; as in Form103.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' invoice_id must be set before Process6_Exited runs, since that routine writes it into
        ' every libraa07 row.
        invoice_id = ToolStripTextBox1.Text.Trim
        Process6_Exited(sender, e)

        ' The success message and Button9_Click follow whatever Process6_Exited did. Its own
        ' errors are shown inside it and do not stop this handler.
        MsgBox("لقد تم حفظ طلب الشراء الحال بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Button9_Click(sender, e)

    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim d198 As New Form198
        d198.Show()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

        ' Closing the panel empties ListView6 and hands the focus back to the grid.
        ListView6.Items.Clear()

        GroupBox1.Visible = False
        DataGridView1.Select()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' An empty first card clears its names, sets its amount box TextBox22 to "0" and clears
        ' TextBox9. Setting TextBox22 runs TextBox22_TextChanged, which recalculates the paid
        ' total.
        If ComboBox12.Text.Trim = "" Then
            ar_card1 = ""


            en_card1 = ""

            TextBox22.Text = "0"
            TextBox9.Text = ""
            Exit Sub
        End If
        ' The card is found by its Arabic (taa03) or English (taa04) name, so either spelling in
        ' the combo box works; with several matches the last row is used.
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ' The card row supplies its names, its rate per_bank1 (taa05), its account card_acc1
            ' (taa06), its commission account per_acc1 (taa07) and Top_acc1 (taa08), the amount at
            ' which Upd caps the commission. A name with no match leaves these with the values of
            ' the previous card.
            ar_card1 = data_row2("taa03")


            en_card1 = data_row2("taa04")

            per_bank1 = Val(data_row2("taa05"))

            card_acc1 = data_row2("taa06")

            per_acc1 = data_row2("taa07")
            Top_acc1 = Val(data_row2("taa08"))

            ' bank1_acc and bank1_Commission hold card_acc1 and per_acc1 after three passes
            ' through Modify_table; Upd posts the card amount and its commission to them.
            bank1_acc = Modify_table(card_acc1)
            bank1_acc = Modify_table(bank1_acc)
            bank1_acc = Modify_table(bank1_acc)

            bank1_Commission = Modify_table(per_acc1)
            bank1_Commission = Modify_table(bank1_Commission)
            bank1_Commission = Modify_table(bank1_Commission)


        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        ' Only the Arabic values are tested: the direct text hides TabItem5 and the delivery-order
        ' text shows it. Any other text leaves the tab as it is.
        If ComboBox14.Text = "مباشر" Then
            TabItem5.Visible = False

        ElseIf ComboBox14.Text = "أمر تسليم" Then


            TabItem5.Visible = True

        End If


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged

        ' Second card slot, the same steps as ComboBox12_SelectedIndexChanged. The amount box is
        ' TextBox25, the authorisation box TextBox24, and the *2 fields are read by Upd for tqm25.
        If ComboBox16.Text.Trim = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""


            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card2 = data_row2("taa03")


            en_card2 = data_row2("taa04")

            per_bank2 = data_row2("taa05")
            card_acc2 = data_row2("taa06")
            per_acc2 = data_row2("taa07")
            Top_acc2 = Val(data_row2("taa08"))

            bank2_acc = Modify_table(card_acc2)
            bank2_acc = Modify_table(bank2_acc)
            bank2_acc = Modify_table(bank2_acc)

            bank2_Commission = Modify_table(per_acc2)
            bank2_Commission = Modify_table(bank2_Commission)
            bank2_Commission = Modify_table(bank2_Commission)

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        ' Third card slot, the same steps with TextBox27, TextBox26 and the *3 fields that Upd
        ' reads for tqm27.
        If ComboBox17.Text.Trim = "" Then
            ar_card3 = ""
            en_card3 = ""

            TextBox27.Text = "0"
            TextBox26.Text = ""

            Exit Sub
        End If
        strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "

        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)

        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)

            ar_card3 = data_row2("taa03")


            en_card3 = data_row2("taa04")

            per_bank3 = data_row2("taa05")
            card_acc3 = data_row2("taa06")
            per_acc3 = data_row2("taa07")
            Top_acc3 = Val(data_row2("taa08"))

            bank3_acc = Modify_table(card_acc3)
            bank3_acc = Modify_table(bank3_acc)
            bank3_acc = Modify_table(bank3_acc)

            bank3_Commission = Modify_table(per_acc3)
            bank3_Commission = Modify_table(bank3_Commission)
            bank3_Commission = Modify_table(bank3_Commission)

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try
            ' lode_mat11 receives i_kode before Form27 is created and shown, so the value is in
            ' place when the new form starts.
            lode_mat11 = i_kode


            Dim F127 As New Form27
            F127.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4034")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the lines to libraa07 as a purchase request; as in Form103.
    ''' </summary>
    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited

        ' Writes one libraa07 row for each checked item of the list chosen by lstv103: 3 for
        ' ListView3, 2 for ListView2; any other value writes nothing. Rows already written stay if
        ' a later insert fails.
        Try

            Dim date_iss1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim code_mat, unit_mat, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, typ_mat, avz_ps_mat, smo_mkzn_mat As String
            Dim t242_mkzn As String
            If lstv103 = 3 Then


                ' ListView3 subitem indexes: code_mat 1, unit_mat 2, sanf_mat 3, maxz_mat 4,
                ' price_mat 5, smo_mkzn_mat 7, t242_mkzn 8, qty_mat 9, rkm_bar 12, typ_mat 13,
                ' avz_ps_mat 15. A change to the list's columns must change these indexes with it.
                For i = 0 To CInt(ListView3.Items.Count - 1)


                    If ListView3.Items(i).Checked Then

                        code_mat = ListView3.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView3.Items(i).SubItems(2).Text.Trim

                        qty_mat = ListView3.Items(i).SubItems(9).Text.Trim

                        price_mat = ListView3.Items(i).SubItems(5).Text.Trim

                        sanf_mat = ListView3.Items(i).SubItems(3).Text.Trim

                        maxz_mat = ListView3.Items(i).SubItems(4).Text.Trim

                        rkm_bar = ListView3.Items(i).SubItems(12).Text.Trim

                        smo_mkzn_mat = ListView3.Items(i).SubItems(7).Text.Trim

                        t242_mkzn = ListView3.Items(i).SubItems(8).Text.Trim

                        typ_mat = ListView3.Items(i).SubItems(13).Text.Trim

                        avz_ps_mat = ListView3.Items(i).SubItems(15).Text.Trim

                        ' Each row gets the date, invoice_id, the item values, the branch in
                        ' ToolStripComboBox2, ComboBox2 and the user in ToolStripLabel3, with "1"
                        ' in two fixed places.
                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, rkm_bar, smo_mkzn_mat, t242_mkzn, avz_ps_mat, "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")

                    End If
                Next
            ElseIf lstv103 = 2 Then

                ' ListView2 has its own layout: code 1, unit 2, quantity 3, price 4, sanf_mat 5,
                ' t242_mkzn 6, typ_mat 7, maxz_mat 8. It has no barcode, smo_mkzn_mat or
                ' avz_ps_mat, which are written empty.
                For i = 0 To CInt(ListView2.Items.Count - 1)


                    If ListView2.Items(i).Checked Then

                        code_mat = ListView2.Items(i).SubItems(1).Text.Trim

                        unit_mat = ListView2.Items(i).SubItems(2).Text.Trim

                        qty_mat = ListView2.Items(i).SubItems(3).Text.Trim

                        price_mat = ListView2.Items(i).SubItems(4).Text.Trim

                        sanf_mat = ListView2.Items(i).SubItems(5).Text.Trim

                        maxz_mat = ListView2.Items(i).SubItems(8).Text.Trim

                        t242_mkzn = ListView2.Items(i).SubItems(6).Text.Trim

                        typ_mat = ListView2.Items(i).SubItems(7).Text.Trim


                        Insert_record30("libraa07", "1", date_iss1, invoice_id, code_mat, unit_mat, ToolStripComboBox2.Text, ComboBox2.Text, ToolStripLabel3.Text, qty_mat, price_mat, sanf_mat, maxz_mat, "", "", t242_mkzn, "", "1", typ_mat, "", "", "", "", "", "", "", "", "", "", "", "")


                    End If
                Next
            End If




        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4363")
        End Try


    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        ' A negative entry is replaced by "0". That change fires this handler again with a valid
        ' value before the sums below run.
        If Val(TextBox22.Text.Trim) < 0 Then
            TextBox22.Text = "0"
            TextBox22.Select()
            TextBox22.Focus()
        End If


        ' Label91 is the paid total: the three card amounts plus TextBox29.
        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        ' M1 is paid minus the invoice total TextBox17, rounded with countn. Example: cards of 60
        ' and 30 plus 20, against 100, give Label91 110 and M1 10, shown as "+10" with Label93
        ' visible; 90 against 100 gives -10 with Label93 hidden. Upd reads the sign of Label92 to
        ' decide whether a card sale is partly unpaid.
        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged
        ' The same recalculation as TextBox22_TextChanged, run when the second card amount
        ' changes.
        If Val(TextBox25.Text.Trim) < 0 Then
            TextBox25.Text = "0"
            TextBox25.Select()
            TextBox25.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged
        ' The same recalculation as TextBox22_TextChanged, run when the third card amount changes.
        If Val(TextBox27.Text.Trim) < 0 Then
            TextBox27.Text = "0"
            TextBox27.Select()
            TextBox27.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged
        ' The same recalculation as TextBox22_TextChanged, run when the amount in TextBox29
        ' changes.
        If Val(TextBox29.Text.Trim) < 0 Then
            TextBox29.Text = "0"
            TextBox29.Select()
            TextBox29.Focus()
        End If


        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim M1 As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        M1 = CDbl(M1.ToString(countn))

        Label92.Text = M1

        If M1 > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & M1
        ElseIf M1 <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress
        Try

            ' Escape clears the membership number and keeps the focus in the box; Enter looks it
            ' up.
            If e.KeyChar = Chr(Keys.Escape) Then
                TextBox31.Text = ""
                TextBox31.Select()
                TextBox31.Focus()

            ElseIf e.KeyChar = Chr(13) Then

                ' The number goes through Val before the lookup, so "00125" and "125" find the
                ' same libraa08 row.
                strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "

                data_adapter43 = New SqlDataAdapter(strSQL43, CSUD)

                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 >= 0 Then
                    data_row43 = data_set43.Tables(0).Rows(kk43)

                    ' TextBox31 is rewritten with the stored number. Label82 and TextBox18 get the
                    ' card's taa10 value, and per_point1 gets taa09.
                    TextBox31.Text = data_row43("taa05")

                    TextBox19.Text = data_row43("taa04")
                    TextBox32.Text = data_row43("taa06")
                    Label78.Text = data_row43("taa02")
                    Label82.Text = data_row43("taa10")
                    TextBox18.Text = data_row43("taa10")
                    per_point1 = data_row43("taa09")
                    ' cli is forced to "0" so that Button4_Click switches to rate mode (cli "2"),
                    ' shows TextBox18 with the card's value and moves the focus to the grid.
                    cli = "0"
                    Button4_Click(sender, e)
                Else


                    ' On OK the typed number is left in moubb198 for Form198. On Cancel the member
                    ' label, Label82, the discount in TextBox18 and per_point1 go back to empty or
                    ' 0.
                    Dim result As DialogResult = MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    If result = DialogResult.OK Then
                        moubb198 = TextBox31.Text.Trim
                        Dim d198 As New Form198
                        d198.Show()
                    Else

                        Label78.Text = ""
                        Label82.Text = "0"
                        TextBox18.Text = "0"
                        per_point1 = "0"


                    End If

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4476")

        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try


            ' This fills ToolStripComboBox4 from drarador026, and ToolStripComboBox4's handler does
            ' the reverse lookup.
            query13 = "select * from drarador026 where taa01=@taa01 "

            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", ToolStripComboBox2.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)



                ' The last row whose taa01 matches gives the value for the other box. Lod_c12 runs
                ' afterwards whether or not a match was found.
                ToolStripComboBox4.Text = data_row13("taa02")

            End If


            Lod_c12()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            ' The reverse of ToolStripComboBox2_SelectedIndexChanged: taa02 is looked up and taa01
            ' written back. Lod_c12 is not called on this side.
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox4.Text)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)

                ToolStripComboBox2.Text = data_row13("taa01")

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4163")
        End Try
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click
        GroupPanel1.Visible = True
        ' BringToFront keeps GroupPanel1 above any controls it overlaps.
        GroupPanel1.BringToFront()
    End Sub

    ''' <summary>
    ''' As in Form103.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        If ucbos = "0" Then
            ' ucbos "0" blocks the item card; any other value lets it open.
            MsgBox("أنت لا تملك صلاحية الدخول لبطاقة تعريف مادة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            Exit Sub
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim form104 As New Form104()
        ' tex10 is set before ShowDialog, which blocks this handler until Form104 closes.
        tex10 = TextBox10.Text.Trim
        form104.ShowDialog()
    End Sub

    ''' <summary>
    ''' Discount mode (by value or by rate), which TextBox31_KeyPress and others call; as in
    ''' Form103.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' cli cycles between "0" (by value) and "2" (by rate); "1" changes nothing. From "0" the
        ' caption and RadioButton3 switch to rate mode and TextBox18 appears with its two labels.
        ' From 2 it returns to value mode, hides them and sets TextBox18 to 0. Upd reads the
        ' checked radio button, not cli.
        If cli = CStr("0") Then
            cli = CStr("2")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالضرب"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount rate"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالضرب"
            End If
            RadioButton3.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = True
            TextBox18.Visible = True
            Label107.Visible = True

        ElseIf cli = CStr("1") Then

        ElseIf cli = 2 Then
            cli = CStr("0")

            If close_lan = CStr("1") Then
                Button4.Text = "خصم بالقيمة"
            ElseIf close_lan = CStr("2") Then
                Button4.Text = "Discount"
            ElseIf close_lan = CStr("3") Then
                Button4.Text = "خصم بالقيمة"
            End If
            RadioButton1.Checked = True
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Label120.Visible = False
            TextBox18.Visible = False
            TextBox18.Text = 0
            Label107.Visible = False
        End If
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Try
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            If bas62 = "1" Then
                ' Both settings refresh cr11 first, then put the focus on the row after the last
                ' line, cr11 + 1: in Column1 when bas62 is "1", otherwise in Column2. If that row
                ' does not exist, the empty Catch leaves the focus where it was.
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Else
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Lap_datagridveiw1()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.Select()
                DataGridView1.Focus()
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            End If
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item card of the line (Form27); as in Form176.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem29.Click
        Try
            ' Same as the PictureBox2 double click: i_kode goes into lode_mat11 before Form27
            ' opens.
            lode_mat11 = i_kode
            Dim od = New Form27()
            od.Show()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4034")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Prints on the printer set for invoices in drarador014, after the QR; as in Form176.
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        ' Print_b 3 and temp1 "d" are set first. Because temp1 is "d" here, the printer lookup
        ' below takes the taa164 query with the key "1".
        Print_b = 3
        temp1 = "d"
        Dim r_bill = "فاتورة"
        ' The string "1" converts to the Integer 1, which goes to the query as text through
        ' ToString.
        Dim printer2 As Integer = "1"

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        Dim key_value As String
        If temp1 = "d" Then
            ' The printer row must match the key, the document type "فاتورة" in taa02 and snnb3 in
            ' taa05. The last matching row is used.
            strsql12 = "select * from drarador014 where taa164 = @p1 and taa02= @p2 and taa05= @p3"
            key_value = printer2.ToString
        Else
            strsql12 = "select * from drarador014 where taa04 = @p1 and taa02= @p2 and taa05= @p3"
            key_value = temp1
        End If

        data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p1", If(key_value, ""))
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p2", r_bill)
        data_adapter12.SelectCommand.Parameters.AddWithValue("@p3", If(snnb3, ""))
        data_set12 = New DataSet
        data_adapter12.Fill(data_set12)
        kk12 = data_set12.Tables(0).Rows.Count - 1
        If kk12 >= 0 Then

            data_row12 = data_set12.Tables(0).Rows(kk12)

            ' A printer name in taa416 is used as it stands; an empty one falls back to the system
            ' default. With no matching row, PrintDocument1 keeps the printer it already had.
            If data_row12("taa416").ToString.Trim <> "" Then
                Dim ii1 = data_row12("taa416").ToString.Trim
                Me.PrintDocument1.PrinterSettings.PrinterName = ii1
            Else
                Me.PrintDocument1.PrinterSettings.PrinterName = DefaultPrinterName
            End If
        End If


        ' The QR image is rebuilt before Print: bas764 "0" gives the tag-length-value code of
        ' qr02, any other value the readable code of qr01.
        If bas764 = "0" Then
            qr02()
        Else
            qr01()
        End If

        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' As in Form176.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        ' The clicked item's text goes into temp1. Unlike the button click, this path neither
        ' looks up a printer nor rebuilds the QR, so PrintDocument1 keeps the printer and images
        ' set earlier.
        temp1 = e.ClickedItem.Text.ToString

        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = "0"
        to_row = -1
        PrintDocument1.Print()
    End Sub

    Private ReadOnly Property DefaultPrinterName() As String
        Get
            ' A new PrinterSettings object starts out on the system default printer, so its
            ' PrinterName is that printer's name.
            Dim oPS As New System.Drawing.Printing.PrinterSettings

            DefaultPrinterName = oPS.PrinterName
        End Get
    End Property

    ''' <summary>
    ''' Re-saves the opened invoice: removes its old bill2, stock, account and daily rows, then
    ''' writes them again; as in Form263.
    ''' </summary>
    Sub Upd()
        Try
            ' The edit is logged in libraa21 with now_number_bill before anything is deleted.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "تعديل", "ٍUpdate", "فواتير المبيعات", "Sales invoices", reselw, rsbar, now_number_bill, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' A negative transport amount in TextBox8 is set to "0" before it feeds tran and tq4.
            If Val(TextBox8.Text.Trim) < 0 Then
                TextBox8.Text = "0"
            End If
            Dim data_set2 As New System.Data.DataSet
            Dim t, t2, t4, t5, t44, tpr1, total5, total4x, un1, un2, t4x As Decimal
            Dim tq, tq1, tq2, tq3, tq4, tq5, tq6, tq11 As Decimal
            Dim mmm1, mmm2, mk1, uniq1, un11, un21, t2x, t5x, t6x, t7x, t10x As Decimal
            Dim math, d2 As Integer
            Dim UNI1, UNI2, UNI3, UNII1, UNII2, UNII3, name3, kind1, code_mat, m_uni, code_acc_mat_ba, code_acc_mat_sa As String
            Dim material, material1, kind, row_math, bill_payment, t_payment, t_p15, t_p16, t_p17, ns As String

            ' The old bill2 rows are found by bkind containing rtd or, if none match, by orderz
            ' equal to old_orderz. With ucda other than "1", both searches are also limited to
            ' bill40 equal to now_branch. bill31 must be empty in every search.
            rtd = "مبيع"
            If ucda = "1" Then
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            Else
                strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and bkind like @bkind and bill40=@branch"
                data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@bkind", "%" & rtd & "%")
                data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                data_set89 = New System.Data.DataSet
                data_adapter89.Fill(data_set89)
                kk89 = data_set89.Tables(0).Rows.Count - 1
                If kk89 < 0 Then
                    strSQL89 = "select * from bill2 where bill31='' and bnumber = @bnumber and orderz = @orderz and bill40=@branch"
                    data_adapter89 = New System.Data.SqlClient.SqlDataAdapter(strSQL89, CSUD)
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(now_number_bill) & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@orderz", old_orderz & "")
                    data_adapter89.SelectCommand.Parameters.AddWithValue("@branch", now_branch & "")
                    data_set89 = New System.Data.DataSet
                    data_adapter89.Fill(data_set89)
                    kk89 = data_set89.Tables(0).Rows.Count - 1
                End If
            End If
            ' The header values below are read from the last row found; the deletion loop further
            ' down walks all of them.
            If kk89 >= 0 Then
                data_row89 = data_set89.Tables(0).Rows(kk89)
            End If
            Dim bas01, gro1, acc2, tran1, acc3, acc4, bast, bas03, bas49 As String
            Dim t_acc1 As String
            ' bas49 is m_center after three Modify_table passes. Its rows for this invoice are
            ' removed further down when it is not empty.
            bas49 = Modify_table(data_row89("m_center"))
            bas49 = Modify_table(bas49)
            bas49 = Modify_table(bas49)
            gro1 = data_row89("bill40")
            bas01 = data_row89("bill43")
            ' bas01 keeps the stored bill43 only when the table named from it answers the top 1
            ' query with no row. A row found, or a failed query, replaces it with bas249; a bill43
            ' naming a table with one row therefore ends as bas249.
            If data_row89("bill43") = "" Then
                bas01 = bas249
            Else
                t_acc1 = Modify_table(bas01)
                t_acc1 = Modify_table(t_acc1)
                t_acc1 = Modify_table(t_acc1)
                Try
                    strSQL47 = "select top 1 * from " & t_acc1 & " "
                    data_adapter47 = New System.Data.SqlClient.SqlDataAdapter(strSQL47, CSUD)
                    data_set47 = New System.Data.DataSet
                    data_adapter47.Fill(data_set47)
                    kk47 = data_set47.Tables(0).Rows.Count - 1
                    If kk47 >= 0 Then
                        bas01 = bas249
                    End If
                Catch ex As Exception
                    bas01 = bas249
                End Try
            End If
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            bas01 = Modify_table(bas01)
            ' An empty bill9 falls back to bas41.
            If data_row89("bill9") = "" Then
                bas03 = Modify_table(bas41)
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            Else
                bas03 = Modify_table(data_row89("bill9"))
                bas03 = Modify_table(bas03)
                bas03 = Modify_table(bas03)
            End If
            bast = Modify_table(data_row89("acount"))
            bast = Modify_table(bast)
            bast = Modify_table(bast)
            acc2 = Modify_table(data_row89("opp_aco"))
            acc2 = Modify_table(acc2)
            acc2 = Modify_table(acc2)
            ' The discount account is the stored m_discount when set, otherwise ComboBox8 when
            ' filled, otherwise m_sdis_s.
            If data_row89("m_discount") = "" Then
                If ComboBox8.Text.Trim() = "" Then
                    acc3 = m_sdis_s
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                Else
                    acc3 = ComboBox8.Text.Trim()
                    acc3 = Modify_table(acc3)
                    acc3 = Modify_table(acc3)
                End If
            Else
                acc3 = Modify_table(data_row89("m_discount"))
                acc3 = Modify_table(acc3)
                acc3 = Modify_table(acc3)
            End If

            ' acc4 is the stored amo4 when set, otherwise selbox or a combo box value, depending
            ' on ComboBox10.
            If data_row89("amo4") = "" Then
                If ComboBox10.Text.Trim() = "" Then
                    acc4 = selbox
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                Else
                    acc4 = ComboBox9.Text.Trim
                    acc4 = Modify_table(acc4)
                    acc4 = Modify_table(acc4)
                End If
            Else
                acc4 = Modify_table(data_row89("amo4"))
                acc4 = Modify_table(acc4)
                acc4 = Modify_table(acc4)
            End If

            ' tran1 is the stored m_tran when set, otherwise ComboBox9 when filled, otherwise
            ' m_tran_s.
            If data_row89("m_tran") = "" Then
                If ComboBox9.Text.Trim() = "" Then
                    tran1 = m_tran_s
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                Else
                    tran1 = ComboBox9.Text.Trim
                    tran1 = Modify_table(tran1)
                    tran1 = Modify_table(tran1)
                End If
            Else
                tran1 = Modify_table(data_row89("m_tran"))
                tran1 = Modify_table(tran1)
                tran1 = Modify_table(tran1)
            End If

            ' The two VAT account names come from bill97 and bill151. Their rows are deleted
            ' further down only when bas653 is "1".
            ACC_VAT = Modify_table(data_row89("bill97"))
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT = Modify_table(ACC_VAT)
            ACC_VAT11 = Modify_table(data_row89("bill151"))
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ACC_VAT11 = Modify_table(ACC_VAT11)
            ' For an i18 invoice, each non-empty table named in bill23, bill79, bill88, bill24,
            ' bill86 and bill89 loses this invoice's rows of kinds i1, i2 and i18.
            If data_row89("bill16") = "i18" Then
                If data_row89("bill23") <> "" Then
                    t_p15 = Modify_table(data_row89("bill23"))
                    t_p15 = Modify_table(t_p15)
                    t_p15 = Modify_table(t_p15)
                    ' Each Delet_record90 call takes a table name followed by four column names,
                    ' each with a value: here the invoice number, a kind, an empty acunt15 and the
                    ' branch gro1.
                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p15, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill79") <> "" Then
                    t_p16 = Modify_table(data_row89("bill79"))
                    t_p16 = Modify_table(t_p16)
                    t_p16 = Modify_table(t_p16)
                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p16, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill88") <> "" Then
                    t_p17 = Modify_table(data_row89("bill88"))
                    t_p17 = Modify_table(t_p17)
                    t_p17 = Modify_table(t_p17)
                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(t_p17, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If

                If data_row89("bill24") <> "" Then
                    ns = Modify_table(data_row89("bill24"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill86") <> "" Then
                    ns = Modify_table(data_row89("bill86"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
                If data_row89("bill89") <> "" Then
                    ns = Modify_table(data_row89("bill89"))
                    ns = Modify_table(ns)
                    ns = Modify_table(ns)
                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                    Delet_record90(ns, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                End If
            End If

            ' An empty bill8, or "0", means the default payment table d_payment.
            If data_row89("bill8") = "" Then
                bill_payment = d_payment
            ElseIf data_row89("bill8") = "0" Then
                bill_payment = d_payment
            Else
                bill_payment = data_row89("bill8")
            End If

            t_payment = Modify_table(bill_payment)
            t_payment = Modify_table(t_payment)
            t_payment = Modify_table(t_payment)

            ' data_row89 is reused as the loop row; the header values above were already taken
            ' from the last row.
            For ty = "0" To kk89
                data_row89 = data_set89.Tables(0).Rows(ty)
                material = Get_t(data_row89("material"), 3)
                row_math = data_row89("sum6")
                kind = data_row89("kind")
                ' Sppr turns position ty out of kk89 into ppr for the progress bar.
                Sppr(ty, kk89)
                ProgressBar1.Value = ppr
                ' Each saved line clears its own material table for all three kinds. The 4 branch
                ' also clears the table of every component that drarador009 lists under taa01. The
                ' 5 branch also clears the account named in the line's kind field.
                If row_math = "1" Or row_math = 6 Then

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                ElseIf row_math = 4 Then
                    query3 = ("select * from drarador009 where taa01 = @taa01")
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", data_row89("material") & "")

                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For yt As Integer = "0" To kk3
                        data_row3 = data_set3.Tables(0).Rows(yt)
                        material1 = data_row3("taa05")
                        material1 = Get_t(material1, 2)

                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)
                        Delet_record90(material1, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                    Next

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                    Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)
                Else
                    If row_math = 5 Then
                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i2", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i1", "fdiscount", "", "mat19", gro1)

                        Delet_record90(material, "bnumber", now_number_bill, "mat11", "i18", "fdiscount", "", "mat19", gro1)

                        kind = Modify_table(data_row89("kind"))
                        kind = Modify_table(kind)
                        kind = Modify_table(kind)
                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                        Delet_record90(kind, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

                    End If
                End If
                ' libraa19 rows with the line's bnumber and bill40 and taa07 "sales" are removed
                ' on each pass. New ones are written in the insert loop when bas166 is "1".
                Delet_record91("libraa19", "taa01", data_row89("bnumber"), "taa04", data_row89("bill40"), "taa07", "sales")
            Next
            If bas49 <> "" Then
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)
                Delet_record90(bas49, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If
            If ACC_VAT <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If ACC_VAT11 <> "" And bas653 = "1" Then
                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(ACC_VAT11, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If bas01 <> "" Then
                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas01, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            If bas03 <> "" Then
                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bas03, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)
            End If

            ' Journal rows are removed twice for each kind: once with gro1 as the daily10 value,
            ' once with an empty value in its place.
            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", gro1)

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", gro1)


            Delet_record90("daily", "daily7", "i1", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i2", "daily8", now_number_bill, "daily13", "", "daily10", "")

            Delet_record90("daily", "daily7", "i18", "daily8", now_number_bill, "daily13", "", "daily10", "")

            ' The discount, transport, acc4 and opposite accounts are cleared for all three kinds
            ' without an emptiness test.
            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc3, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(tran1, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc4, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(acc2, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            If bast <> "" Then
                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(bast, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            ' The payment table loses only its i2 and i18 rows for this invoice.
            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

            Delet_record90(t_payment, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            ' bill2 itself is cleared last, for bill16 "", i1, i2 and i18, using the Modify_num
            ' form of the number. data_row89 is a row of the DataSet already in memory, so its
            ' bill144 and bill145 values can still be read after this delete.
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "", "bill31", "", "bill40", gro1)
            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i1", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i2", "bill31", "", "bill40", gro1)


            Delet_record90("bill2", "bnumber", Modify_num(now_number_bill), "bill16", "i18", "bill31", "", "bill40", gro1)


            ' The tables named in bill144 and bill145 also lose this invoice's rows, when those
            ' fields are set.
            If data_row89("bill144") <> "" Then
                tbba_05 = Modify_table(data_row89("bill144"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If
            If data_row89("bill145") <> "" Then
                tbba_05 = Modify_table(data_row89("bill145"))
                tbba_05 = Modify_table(tbba_05)
                tbba_05 = Modify_table(tbba_05)
                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i1", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i2", "acunt15", "", "acunt11", gro1)

                Delet_record90(tbba_05, "bnumber", now_number_bill, "acunt7", "i18", "acunt15", "", "acunt11", gro1)

            End If

            ' From here the rows are rebuilt. Each account name below goes three times through
            ' Modify_table: box1 from ComboBox4, paypay from d_payment, name1 from the customer in
            ' TextBox2, m_count1 from ComboBox7, m_count4 from mtgh4, m_count2 from ComboBox8,
            ' m_count3 from ComboBox9, box3 from ComboBox10 and m_count11 from bas41.
            box1 = Modify_table(ComboBox4.Text)
            box1 = Modify_table(box1)
            box1 = Modify_table(box1)
            paypay = Modify_table(d_payment)
            paypay = Modify_table(paypay)
            paypay = Modify_table(paypay)
            name1 = Modify_table(TextBox2.Text.Trim)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' An empty ComboBox7, ComboBox9 or ComboBox10 is filled with its default (m_sel,
            ' m_tran_s or selbox), and the default stays visible on the form afterwards.
            If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
            m_count1 = Modify_table(ComboBox7.Text)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            m_count4 = Modify_table(mtgh4)
            m_count4 = Modify_table(m_count4)
            m_count4 = Modify_table(m_count4)
            m_count2 = Modify_table(ComboBox8.Text)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            If ComboBox9.Text = "" Then ComboBox9.Text = m_tran_s
            m_count3 = Modify_table(ComboBox9.Text)
            m_count3 = Modify_table(m_count3)
            m_count3 = Modify_table(m_count3)
            If ComboBox10.Text = "" Then ComboBox10.Text = selbox
            box3 = Modify_table(ComboBox10.Text)
            box3 = Modify_table(box3)
            box3 = Modify_table(box3)
            m_count11 = Modify_table(bas41)
            m_count11 = Modify_table(m_count11)
            m_count11 = Modify_table(m_count11)
            ' cr11 is refreshed before the insert loop walks rows 0 to cr11.
            Lap_datagridveiw1()

            dis = "0"
            If TextBox6.Text = "" Then
                TextBox6.Text = "0"

            End If

            ' desc is the invoice discount from Label2 and tran the transport from TextBox8. Both
            ' are scaled by TextBox1 into tq3 and tq4 after the loop.
            If Label2.Text = "" Then
                desc = "0"
            Else
                desc = Label2.Text
            End If

            If TextBox8.Text = "" Then
                tran = "0"
            Else
                tran = TextBox8.Text.Trim
            End If
            ' drawer runs for a cash payment in either spelling, before any line is written.
            If ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                drawer()


            End If
            ' defaa is the amount paid at once and defaa1 "1" flags it. For a card sale, Label92
            ' below zero means the cards do not cover the total, so the paid part Label91 is
            ' stored: cards of 90 against 100 give Label92 -10 and defaa 90. Credit stores 0; cash
            ' with depk "1" stores the first payment from TextBox16.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then
                If Val(Label92.Text) < 0 Then
                    defaa = Label91.Text
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                Else
                    defaa = "0"
                    defaa1 = "0"
                End If
            ElseIf ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                defaa = "0"
                defaa1 = "0"
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then


                If depk = "0" Then
                    defaa = "0"
                    defaa1 = "0"
                ElseIf depk = "1" Then
                    defaa = TextBox16.Text.Trim
                    defaa = CDbl(defaa.ToString(countn))
                    defaa1 = "1"
                End If

            End If

            ' gold_net sums each line's profit and gold_mmed1 each line's cost per chosen unit.
            ' Both go into the bill2 rows and into the Update_record10 call after the loop.
            Dim gold_net As Decimal = 0
            gold_mmed1 = 0
            For i = "0" To cr11
                ' raes is "1" for grid row 0 and "0" for the others; it is written into the bill2
                ' row.
                If i = "0" Then
                    raes = "1"
                Else
                    raes = "0"
                End If
                ' A row is skipped when its Column2 is empty, or when reading Column1 throws, as
                ' ToString does on an empty cell. The bas166 and Up_date_mat steps after the
                ' skipped block still run for that row.
                Try
                    n_0 = DataGridView1.Rows(i).Cells("Column1").Value.ToString


                    n_1 = (DataGridView1.Rows(i).Cells("Column2").Value)

                    If n_1 = "" Then
                        pio = "1"
                    Else
                        pio = "0"
                    End If
                Catch ex As Exception
                    pio = "1"
                End Try
                If pio <> "1" Then
                Sppr(i, cr11)
                ProgressBar1.Value = ppr
                ' The item is looked up by its number or by either of the trem10 and trem11 codes.
                ' Only a single match (kk3 = 0) refreshes math, the units, the factors sub1 and
                ' sub2 and the revenue account; otherwise these keep the previous line's values.
                query3 = ("select * from treetable1 where mnumber = @mat or trem10 = @mat or trem11 = @mat")
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mat", DataGridView1.Rows(i).Cells("Column1").Value & "")

                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = "0" Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    math = data_row3("mchek")
                    kind1 = data_row3("mcom")
                    name3 = TextBox3.Text.Trim() & " " & data_row3("mcom")
                    un1 = data_row3("sub1")
                    un2 = data_row3("sub2")
                    UNI1 = data_row3("unite1")
                    UNI2 = data_row3("unite2")
                    UNI3 = data_row3("unite3")
                    code_acc_mat_ba = data_row3("trem9")
                    code_acc_mat_sa = data_row3("trem9")
                End If
                ' name2 is the material table of the line's item, taken through Get_t with mode 1.
                ' t is the item's cost from get_mmed at datese.
                name2 = Get_t(DataGridView1.Rows(i).Cells("Column1").Value, 1)

                t = get_mmed(DataGridView1.Rows(i).Cells("Column1").Value, datese, 2)

                ' The chosen unit sets the factor: 1 for unite1, sub1 for unite2, sub2 for unite3.
                ' t2 is quantity plus Column14 in base units, t4 the price per base unit, t5 the
                ' cost per chosen unit, prof the profit over the quantity and per1 the margin on
                ' price. Example: unite2 with sub1 12, cost 2, price 30, quantity 3 and Column14 1
                ' give t2 48, t4 2.5, t5 24, prof 18 and per1 20.
                If DataGridView1.Rows(i).Cells("Column4").Value = UNI1 Then

                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * 1
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / 1
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * 1
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    ' A zero cost gives a margin of 100 and a zero profit gives 0. A zero price
                    ' also gives 0, so the division is never by zero.
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If

                        End If
                    End If
                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI2 Then
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un1
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un1
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un1
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If

                ElseIf DataGridView1.Rows(i).Cells("Column4").Value = UNI3 Then
                    t2 = (Val(DataGridView1.Rows(i).Cells("Column3").Value) + Val(DataGridView1.Rows(i).Cells("Column14").Value)) * un2
                    t4 = DataGridView1.Rows(i).Cells("Column7").Value / un2
                    t44 = DataGridView1.Rows(i).Cells("Column7").Value
                    t5 = t * un2
                    gold_mmed1 = gold_mmed1 + t5
                    prof = (t44 - t5) * DataGridView1.Rows(i).Cells("Column3").Value
                    gold_net = gold_net + prof
                    tpr1 = (t44 - t5)
                    If t = "0" Then
                        per1 = 100
                    Else
                        If tpr1 = "0" Then
                            per1 = "0"
                        Else
                            If Val(DataGridView1.Rows(i).Cells("Column7").Value) = 0 Then
                                per1 = 0
                            Else
                                per1 = (tpr1 * 100) / Val(DataGridView1.Rows(i).Cells("Column7").Value)
                            End If
                        End If
                    End If
                End If
                ' t4, prof and the running gold_net are rounded with the counts4 pattern, and per1
                ' to two decimals, before they are written.
                t4 = CDbl(t4.ToString(counts4))
                prof = CDbl(prof.ToString(counts4))

                gold_net = CDbl(gold_net.ToString(counts4))
                per1 = CDbl(per1.ToString("N2"))

                ' total5 subtracts the line's base quantity t2 from total4, a value this routine
                ' does not set.
                total5 = total4 - t2

                ' d2 records the discount mode from the radio buttons: "0" by value, "1" by rate,
                ' 2 by division. With none checked it keeps the previous value.
                If RadioButton1.Checked = True Then
                    d2 = "0"
                ElseIf RadioButton3.Checked = True Then
                    d2 = "1"
                ElseIf RadioButton4.Checked = True Then
                    d2 = 2
                End If
                ' dis is the line's discount in money: price Column7 minus Column9 per unit, times
                ' the quantity. Example: 30 and 27 with quantity 3 give dis 9 and total4x 3.
                dis = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                dis = CDbl(dis.ToString(counts4))
                total4x = (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value)
                total4x = CDbl(total4x.ToString(counts4))
                ' A bill2 row is always written. The material-table row is written only when
                ' Delivery_inv equals the tested value. For math 6 each drarador43 row with this
                ' material in taa03 is also copied to drarador31.
                If math = "1" Or math = 6 Then

                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, DataGridView1.Rows(i).Cells("Column28").Value, "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then

                        ' The stock row goes to the item's material table name2. It carries the
                        ' base quantity t2, the price, prof, the margin per1, the cost t and the
                        ' price per base unit t4, so later cost and profit figures come from these
                        ' values.
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        If math = 6 Then

                            strsql16 = ("select * from drarador43 where taa03 = @taa03")
                            data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                            data_adapter16.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")
                            data_set16 = New DataSet
                            data_adapter16.Fill(data_set16)
                            kk16 = data_set16.Tables(0).Rows.Count - 1
                            For yt As Integer = "0" To kk16
                                data_row16 = data_set16.Tables(0).Rows(yt)

                                Insert_record003("drarador31", old_orderz, datese, KIND_A, KIND_E, now_number_bill, DataGridView1.Rows(i).Cells("Column11").Value, TextBox2.Text.Trim, Delivery_inv, KIND_BA, KIND_BE, data_row16("taa01"), data_row16("taa02"), data_row16("taa03"), data_row16("taa04"), data_row16("taa05"), data_row16("taa06"), data_row16("taa07"), DataGridView1.Rows(i).Cells("Column18").Value, Delivery_inv, ToolStripComboBox2.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                            Next
                        End If
                    End If


                ElseIf math = 4 Then

                    ' A math 4 line writes the same bill2 row as math 1 and 6.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc2, per_bank3, "", "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")
                    If Delivery_inv = "مباشر" Then
                        Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, "0", datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")


                        ' For a direct math 4 line, the item's components come from drarador009 by
                        ' taa03. Each component supplies its code (taa05), the quantity per unit
                        ' mk1 (taa06) and its unit m_uni (taa07). The component's unit factors
                        ' come from treetable1 by name, again only on a single match.
                        query3 = ("select * from drarador009 where taa03 = @taa03")

                        data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", DataGridView1.Rows(i).Cells("Column1").Value & "")

                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        For yt As Integer = "0" To kk3
                            data_row3 = data_set3.Tables(0).Rows(yt)
                            code_mat = data_row3("taa05")
                            mk1 = data_row3("taa06")
                            m_uni = data_row3("taa07")


                            strsql14 = ("select * from treetable1 where mname = @mname")
                            data_adapter14 = New SqlClient.SqlDataAdapter(strsql14, CSUD)
                            data_adapter14.SelectCommand.Parameters.AddWithValue("@mname", code_mat & "")
                            data_set14 = New DataSet
                            data_adapter14.Fill(data_set14)
                            kk14 = data_set14.Tables(0).Rows.Count - 1
                            If kk14 = "0" Then
                                data_row14 = data_set14.Tables(0).Rows(kk14)
                                un11 = data_row14("sub1")
                                un21 = data_row14("sub2")
                                UNII1 = data_row14("unite1")
                                UNII2 = data_row14("unite2")
                                UNII3 = data_row14("unite3")
                            End If


                            ' t2x is the component quantity for the line and uniq1 its per-unit
                            ' quantity in base units. t6x is the line's base quantity times uniq1,
                            ' t7x and t10x are Column3 and Column14 times uniq1, and t5x is cost
                            ' mmm1 times t7x. Example: 2 per unit in unite2 with sub1 6, line
                            ' quantity 3 and cost 0.5 give uniq1 12, t7x 36 and t5x 18.
                            t2x = mk1 * DataGridView1.Rows(i).Cells("Column3").Value
                            mmm1 = get_mmed(data_row3("taa04"), datese, 2)

                            If m_uni = UNII1 Then
                                uniq1 = mk1 * 1
                                mmm2 = mmm1 * 1
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1

                            ElseIf m_uni = UNII2 Then
                                uniq1 = mk1 * un11
                                mmm2 = mmm1 * un11
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            ElseIf m_uni = UNII3 Then
                                uniq1 = mk1 * un21
                                mmm2 = mmm1 * un21
                                t4x = mmm2
                                t6x = t2 * uniq1
                                t7x = DataGridView1.Rows(i).Cells("Column3").Value * uniq1
                                t10x = DataGridView1.Rows(i).Cells("Column14").Value * uniq1
                            End If

                            ' The component's stock row goes to its own material table, named
                            ' through Get_t mode 2.
                            code_mat = Get_t(code_mat, 2)
                            t5x = mmm1 * t7x
                            Insert_record(code_mat, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "0", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, t10x, mmm1, "0", "0", "", "0", "0", "0", "0", "0", "0", "0", t6x, "0", mmm2, ComboBox2.Text, dis, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmm1, TextBox3.Text, TextBox7.Text, "", "0", t5x, "0", ToolStripComboBox4.Text, ComboBox2.Text, t2x, m_uni, user_name, DomainUpDown1.Text, "0", "0", mmm1, mmm1, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", "0", "0", ComboBox19.Text, data_row3("taa02"), "0", KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                        Next
                    End If
                ElseIf math = 5 Then
                    ' A service line (math 5) writes its bill2 row and its material-table row
                    ' whatever Delivery_inv holds.
                    Insert_record170("bill2", Modify_num(now_number_bill), TextBox2.Text.Trim, kind1, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column2").Value, ComboBox3.Text, TextBox1.Text.Trim, PRICE_A, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, ComboBox10.Text, TextBox18.Text.Trim, DataGridView1.Rows(i).Cells("Column29").Value, "0", Label2.Text, "", dis, total4x, math, code_acc_mat_ba, t2, "0", DataGridView1.Rows(i).Cells("Column7").Value, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text.Trim, mmed4, TextBox3.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, TextBox8.Text.Trim, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, ToolStripLabel3.Text, DomainUpDown1.Text, "0", gold_net, t4, t5, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, ToolStripComboBox3.Text, ComboBox7.Text, ComboBox8.Text, ComboBox9.Text, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, DataGridView1.Rows(i).Cells("Column21").Value, TextBox40.Text, tt_time, DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text.Trim, d_payment, bas41, defaa, defaa1, DataGridView1.Rows(i).Cells("Column15").Value, TextBox4.Text.Trim, datese_ne, KIND_E, KIND_R, KIND_BE, PRICE_E, ar_card1, en_card1, per_bank1, TextBox9.Text.Trim, card_acc1, per_acc1, ComboBox13.Text, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, "", "", "", TextBox11.Text.Trim, TextBox12.Text.Trim, TextBox13.Text.Trim, datese4, tt_time1, TextBox14.Text.Trim, ToolStripComboBox2.Text.Trim, Delivery_inv, Label102.Text, mtgh4, DataGridView1.Rows(i).Cells("Column25").Value, raes, TextBox15.Text.Trim, TextBox20.Text.Trim, ComboBox20.Text.Trim, "", "", "", "", "", "", DataGridView1.Rows(i).Cells("Column43").Value, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column26").Value, TextBox31.Text.Trim, TextBox19.Text.Trim, TextBox32.Text.Trim, Label78.Text, Label82.Text, Label84.Text, TextBox33.Text.Trim, TextBox34.Text.Trim, TextBox36.Text.Trim, TextBox35.Text.Trim, DataGridView1.Rows(i).Cells("Column27").Value, Val(TextBox22.Text.Trim), Val(TextBox25.Text.Trim), ar_card2, en_card2, TextBox24.Text.Trim, Val(TextBox27.Text.Trim), ar_card3, en_card3, TextBox26.Text.Trim, Val(TextBox29.Text.Trim), card_acc2, "", "", "", "", "", "", per_acc2, per_bank2, card_acc3, per_acc3, per_bank3, "", "", user_name, "", "", "", "", DataGridView1.Rows(i).Cells("Column44").Value, DataGridView1.Rows(i).Cells("Column49").Value, DataGridView1.Rows(i).Cells("Column55").Value, TextBox28.Text.Trim, ComboBox21.Text, "", "", "", DataGridView1.Rows(i).Cells("Column56").Value, TextBox39.Text.Trim, TextBox38.Text.Trim, TextBox37.Text.Trim, TextBox30.Text.Trim, DataGridView1.Rows(i).Cells("Column57").Value, "", "", DataGridView1.Rows(i).Cells("Column60").Value, "", "", "", "", "", "", "", "", "", "", gold_mmed1, TextBox43.Text.Trim, TextBox44.Text.Trim, "", "", "", "", Label111.Text, DataGridView1.Rows(i).Cells("Column61").Value, DataGridView1.Rows(i).Cells("Column62").Value, DataGridView1.Rows(i).Cells("Column68").Value, DataGridView1.Rows(i).Cells("Column69").Value, DataGridView1.Rows(i).Cells("Column63").Value, DataGridView1.Rows(i).Cells("Column64").Value, DataGridView1.Rows(i).Cells("Column65").Value, DataGridView1.Rows(i).Cells("Column66").Value, DataGridView1.Rows(i).Cells("Column67").Value, Label72.Text, Label69.Text, per_accc1, per_accc2, "", "", "", "", "", bas789, "", "", "", "", "", "")

                    Insert_record(name2, now_number_bill, TextBox2.Text.Trim, name3, ToolStripComboBox3.Text, ComboBox8.Text, ComboBox3.Text, TextBox1.Text.Trim, "", DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, DataGridView1.Rows(i).Cells("Column14").Value, DataGridView1.Rows(i).Cells("Column9").Value, "0", "0", "", "0", "0", "0", dis, total4x, "0", "0", t2, t2, DataGridView1.Rows(i).Cells("Column7").Value, ComboBox2.Text, DataGridView1.Rows(i).Cells("Column8").Value, total5, datese, KIND_BA, KIND_A, TextBox17.Text, mmed4, TextBox3.Text, TextBox7.Text, "", d2, DataGridView1.Rows(i).Cells("Column10").Value, prof, ToolStripComboBox4.Text, DataGridView1.Rows(i).Cells("Column11").Value, DataGridView1.Rows(i).Cells("Column3").Value, DataGridView1.Rows(i).Cells("Column4").Value, user_name, DomainUpDown1.Text, per1, DataGridView1.Rows(i).Cells("Column56").Value, t4, t, Val(Label29.Text), ComboBox4.Text, DataGridView1.Rows(i).Cells("Column24").Value, DataGridView1.Rows(i).Cells("Column17").Value, old_orderz, Label22.Text, "0", "0", "0", DataGridView1.Rows(i).Cells("Column5").Value, DataGridView1.Rows(i).Cells("Column6").Value, ComboBox19.Text, DataGridView1.Rows(i).Cells("Column1").Value, bas41, KIND_E, KIND_R, KIND_BE, DataGridView1.Rows(i).Cells("Column18").Value, DataGridView1.Rows(i).Cells("Column19").Value, DataGridView1.Rows(i).Cells("Column20").Value, DataGridView1.Rows(i).Cells("Column21").Value, DataGridView1.Rows(i).Cells("Column22").Value, DataGridView1.Rows(i).Cells("Column23").Value, ToolStripComboBox2.Text.Trim, "0")
                End If

                ' tq is the line amount after conversion and tq1 the amount before it. When
                ' ComboBox3 equals bas42 nothing is converted and tq1 is 0. Otherwise TextBox1
                ' multiplies: price 30, quantity 3 and TextBox1 1.5 give tq 135 and tq1 90. tq5
                ' and tq6 do the same for Column14 at t4x.
                If bas42 = ComboBox3.Text Then
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq1 = "0"
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                    tq6 = "0"
                Else
                    tq = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value * TextBox1.Text.Trim
                    tq1 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    tq5 = DataGridView1.Rows(i).Cells("Column14").Value * t4x * TextBox1.Text.Trim
                    tq6 = DataGridView1.Rows(i).Cells("Column14").Value * t4x
                End If
                ' The four amounts are rounded with countn before posting.
                tq = CDbl(tq.ToString(countn))
                tq1 = CDbl(tq1.ToString(countn))
                tq5 = CDbl(tq5.ToString(countn))
                tq6 = CDbl(tq6.ToString(countn))

                ' Goods lines post tq to m_count1 in the second amount field. The Column14 part,
                ' when above zero, posts tq5 to m_count11 from bas41.
                If math = "1" Or math = 4 Or math = 6 Then

                    If ComboBox7.Text = "" Then ComboBox7.Text = m_sel
                    Insert_record1(m_count1, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    If tq5 > 0 Then

                        Insert_record1(m_count11, "0", tq5, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq6, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    End If
                ElseIf math = 5 Then

                    ' A service item with no revenue account only shows a message; the posting
                    ' below still runs with the empty name.
                    If code_acc_mat_ba = "" Then
                        MsgBox("لا يوجد ربط للمادة مع حساب ايراد للمادة الخدمية في دليل المواد " & DataGridView1.Rows(i).Cells("Column1").Value, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    code_acc_mat_ba = Modify_table(code_acc_mat_ba)
                    ' The service amount goes to the item's own revenue account and to the
                    ' journal, and tq11 collects it for the balance check after the loop.
                    Insert_record1(code_acc_mat_ba, "0", tq, name25, name3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq, code_acc_mat_sa, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    tq11 = tq11 + tq
                End If
                If Delivery_inv = "أمر تسليم" Then
                    If math = "1" Or math = 4 Or math = 6 Then

                        ' For a delivery order, goods lines also post their cost to m_count4 (from
                        ' mtgh4) with new_number and orderz. The cost is quantity times mmed4,
                        ' further multiplied by TextBox1 when ComboBox3 differs from bas42.
                        If bas42 = ComboBox3.Text Then
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                            tq1 = "0"

                        Else
                            tq = DataGridView1.Rows(i).Cells("Column3").Value * mmed4 * TextBox1.Text.Trim
                            tq1 = DataGridView1.Rows(i).Cells("Column3").Value * mmed4
                        End If


                        Insert_record1(m_count4, tq, "0", name25, name3, datese, new_number, KIND_A, TextBox7.Text.Trim, "0", orderz, "0", "", "0", d_mklfa, "0", tq1, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                    End If
                End If
            End If
55:
                ' bas166 "1" records each grid row in libraa19 with "-1" and "sales". This step
                ' and Up_date_mat run for every row from 0 to cr11, skipped ones included.
                If bas166 = "1" Then

                    Insert_record3("libraa19", now_number_bill, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column56").Value, ToolStripComboBox2.Text, datese, user_name, "sales", "-1", "", "")

                End If

                Up_date_mat(DataGridView1.Rows(i).Cells("Column1").Value, 1)


            Next
            ' Once all lines are written, every bill2 row of this number gets the final gold_net,
            ' pre_invoce and gold_mmed1. Rows written early in the loop hold running values until
            ' this update.
            Update_record10("bill2", "gprof", gold_net, "perprof", pre_invoce, "bill125", gold_mmed1, "bnumber", Modify_num(now_number_bill))
            ' The invoice-level amounts are scaled by TextBox1: tq2 is the total TextBox17, tq3
            ' the discount, tq4 the transport and tq5 the gross Label22, replacing the line value
            ' tq5 held in the loop. A total of 200 at TextBox1 1 gives tq2 200.
            tq2 = TextBox17.Text.Trim * TextBox1.Text.Trim
            tq3 = desc * TextBox1.Text.Trim
            tq4 = tran * TextBox1.Text.Trim
            tq5 = Label22.Text.Trim * TextBox1.Text.Trim
            ' mtpx is the account named in the journal: the customer for i1; for i2 the customer
            ' when given, otherwise ComboBox4; for i18 it keeps whatever it held before.
            If KIND_R = "i1" Then
                mtpx = TextBox2.Text.Trim
            ElseIf KIND_R = "i2" Then

                If TextBox2.Text.Trim <> "" Then
                    mtpx = TextBox2.Text.Trim
                Else
                    mtpx = ComboBox4.Text
                End If
            ElseIf KIND_R = "i18" Then

            End If
            ' i1: the customer account gets tq2 in the first amount field, with a matching journal
            ' row under mtpx.
            If KIND_R = "i1" Then

                Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            ElseIf KIND_R = "i2" And TextBox2.Text.Trim <> "" Then

                Insert_record1(name1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(name1, "0", tq2, TextBox2.Text, name26, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")


                Insert_record9("daily", tq2, "0", ComboBox4.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq2, TextBox2.Text, name26, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = "0" Then

                Insert_record1(box1, tq2, "0", TextBox2.Text, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            ElseIf KIND_R = "i2" And depk = "1" Then

                declL = TextBox7.Text
                declL1 = name27 & " " & TextBox7.Text.Trim
                declL2 = name28 & " " & TextBox7.Text.Trim
                tq2 = TextBox16.Text.Trim * TextBox1.Text.Trim

                Insert_record1(box1, tq2, "0", TextBox2.Text.Trim, declL1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "z", d_mklfa, CDbl(TextBox16.Text.Trim), "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq2, "0", mtpx, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record1(paypay, CDbl(Label102.Text.Trim), "0", user_name, declL2, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(TextBox16.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")

                Insert_record9("daily", System.Math.Abs(Val(Label102.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            ElseIf KIND_R = "i2" And depk = 2 Then

            ElseIf KIND_R = "i18" And depk = "0" Then


                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card1 = " رقم التفويض(" & TextBox9.Text.Trim & ")"
                cus_card2 = " عمولة رقم التفويض(" & TextBox9.Text.Trim & ")"
                If TextBox2.Text.Trim <> "" Then
                    Insert_record1(name1, tq2, "0", TextBox2.Text.Trim, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tq2, "0", TextBox2.Text.Trim, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


                    Insert_record1(name1, "0", tq2, TextBox2.Text.Trim, name31, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", "0", tq2, TextBox2.Text.Trim, name31, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                End If



                ' A card with a nonzero amount posts it to its bank account in the first amount
                ' field, with a journal row under its card account.
                If tqm22 <> 0 Then
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    ' Commission is the amount times the card rate. When a cap Top_acc1 above zero
                    ' is set and the amount reaches it, the cap replaces the amount. The result is
                    ' rounded with countn, then multiplied by TextBox1. At TextBox1 1, rate 0.02
                    ' and cap 300: 500 gives 6 and 200 gives 4; with no cap, 500 gives 10.
                    If per_bank1 > 0 Then

                        If Top_acc1 > 0 Then

                            If tqm22 >= Top_acc1 Then
                                per_ss = Top_acc1 * per_bank1
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm22 * per_bank1
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm22 * per_bank1
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    ' A positive commission puts per_ss in the bank account's second amount field
                    ' and the commission account's first, each with a journal row; zero posts
                    ' nothing.
                    If per_ss > 0 Then
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                ' Second card: the same steps with the *2 fields, TextBox24 in the description.
                If tqm25 <> 0 Then


                    cus_card1 = " عمولة رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        If Top_acc2 > 0 Then

                            If tqm25 >= Top_acc2 Then
                                per_ss = Top_acc2 * per_bank2
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm25 * per_bank2
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm25 * per_bank2
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                ' Third card: the same steps with the *3 fields, TextBox26 in the description.
                If tqm27 <> 0 Then

                    cus_card1 = " عمولة رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then


                        If Top_acc3 > 0 Then

                            If tqm27 >= Top_acc3 Then
                                per_ss = Top_acc3 * per_bank3
                                per_ss = Format(per_ss, countn)
                            Else
                                per_ss = tqm27 * per_bank3
                                per_ss = Format(per_ss, countn)
                            End If
                        Else
                            per_ss = tqm27 * per_bank3
                            per_ss = Format(per_ss, countn)
                        End If
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                ' The TextBox29 part goes to box1, described with the ComboBox18 text, and to the
                ' journal under that same name.
                If tqm29 <> 0 Then

                    cus_card1 = ComboBox18.Text
                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If


            ElseIf KIND_R = "i18" And depk = "1" Then
                ' i18 with depk "1" (an invoice paid in two parts): cards post as above, but the
                ' commission is amount times rate with no cap. The descriptions name the advance
                ' payment, and the TextBox29 part uses cus_card3.
                tqm22 = Val(TextBox22.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm25 = Val(TextBox25.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm27 = Val(TextBox27.Text.Trim) * Val(TextBox1.Text.Trim)
                tqm29 = Val(TextBox29.Text.Trim) * Val(TextBox1.Text.Trim)
                cus_card3 = "دفعة مقدمة لفاتورة على دفعتين"
                cus_card4 = "المبلغ المتبقي على فاتورة على دفعتين"
                If tqm22 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox9.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox9.Text.Trim & ")"
                    Insert_record1(bank1_acc, tqm22, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm22, "0", card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank1 > 0 Then

                        per_ss = tqm22 * per_bank1
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank1_acc, "0", per_ss, per_acc1, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank1_Commission, per_ss, "0", card_acc1, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm25 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox24.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox24.Text.Trim & ")"
                    Insert_record1(bank2_acc, tqm25, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm25, "0", card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank2 > 0 Then

                        per_ss = tqm25 * per_bank2
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank2_acc, "0", per_ss, per_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank2_Commission, per_ss, "0", card_acc2, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm27 <> 0 Then
                    cus_card1 = " دفعة مقدمة لفاتورة دفعتين  رقم التفويض(" & TextBox26.Text.Trim & ")"
                    cus_card2 = " عمولة دفعة مقدمة لفاتورة دفعتين رقم التفويض(" & TextBox26.Text.Trim & ")"
                    Insert_record1(bank3_acc, tqm27, "0", ComboBox7.Text, cus_card1, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm27, "0", card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                    If per_bank3 > 0 Then

                        per_ss = tqm27 * per_bank3
                        per_ss = Format(per_ss, countn)
                    Else
                        per_ss = "0"
                    End If
                    per_ss = per_ss * Val(TextBox1.Text.Trim)
                    If per_ss > 0 Then
                        Insert_record1(bank3_acc, "0", per_ss, per_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq2, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record1(bank3_Commission, per_ss, "0", card_acc3, cus_card2, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                        Insert_record9("daily", per_ss, "0", per_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                        Insert_record9("daily", "0", per_ss, card_acc3, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                    End If
                End If
                If tqm29 <> 0 Then


                    Insert_record1(box1, tqm29, "0", ComboBox7.Text, cus_card3, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                    Insert_record9("daily", tqm29, "0", ComboBox18.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
                ' The unpaid remainder, the absolute value of Label92, goes to paypay and to the
                ' journal under d_payment, described with cus_card4. A total of 100 with 70 paid
                ' gives Label92 -30 and a row of 30.
                Insert_record1(paypay, System.Math.Abs(Val(Label92.Text)), "0", user_name, cus_card4, datese, now_number_bill, KIND_A, TextBox17.Text, TextBox7.Text.Trim, old_orderz, Val(Label91.Text), ComboBox4.Text, "z", d_mklfa, tq2, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", System.Math.Abs(Val(Label92.Text)), "0", d_payment, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If

            ' A discount other than "0" posts tq3 to m_count2 and to the journal under ComboBox8.
            If Label2.Text <> "0" Then
                Insert_record1(m_count2, tq3, "0", TextBox2.Text.Trim, name29 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq3, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq3, "0", ComboBox8.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")


            End If
            ' tq11 is what the service lines already posted. When it differs from the gross tq5,
            ' the journal gets the rest under ComboBox7: 380 for a gross of 500 with 120 of
            ' services, or the whole gross when there are no services. Equal amounts post nothing
            ' more.
            If tq11 <> tq5 Then
                If tq11 > 0 Then
                    Insert_record9("daily", "0", tq5 - tq11, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                ElseIf tq11 = 0 Then
                    Insert_record9("daily", "0", tq5, ComboBox7.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                End If
            End If
            ' A transport amount other than "0" posts tq4 to m_count3 in the first amount field
            ' and to box3 in the second, each with a journal row.
            If TextBox8.Text.Trim <> "0" Then
                Insert_record1(m_count3, tq4, "0", ComboBox9.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record1(box3, "0", tq4, ComboBox10.Text, name30 & " " & decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", C_mklfa, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", tq4, "0", ComboBox9.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, tq4, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
                Insert_record9("daily", "0", tq4, ComboBox10.Text, decl, datese, KIND_A & " " & now_number_bill, KIND_A, user_name, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, "0", tq4, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")
            End If

            ' net1 is profit less discount and transport; per is its share of the total in
            ' percent, rounded to two decimals. Profit 60, discount 5 and transport 5 against 200
            ' give net1 50 and per 25; a zero total gives 0.
            net1 = gold_net - Label2.Text - TextBox8.Text.Trim
            If CDbl(TextBox17.Text.Trim) = "0" Then
                per = "0"
            Else
                per = (net1 * 100) / TextBox17.Text.Trim
            End If
            per = CDbl(per.ToString("N2"))

            ' per_dou 1 posts Label69 times TextBox1 between the tables named from per_accc1 and
            ' per_accc2, one in each amount field, each with a journal row.
            If per_dou = 1 Then
                per_accc1x = Modify_table(per_accc1)
                per_accc1x = Modify_table(per_accc1x)
                per_accc1x = Modify_table(per_accc1x)

                per_accc2x = Modify_table(per_accc2)
                per_accc2x = Modify_table(per_accc2x)
                per_accc2x = Modify_table(per_accc2x)

                Dim counts As Decimal
                counts = Label69.Text.Trim * TextBox1.Text.Trim
                Insert_record1(per_accc1x, counts, "0", per_accc2, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", d_mklfa, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", counts, "0", per_accc1, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

                Insert_record1(per_accc2x, "0", counts, per_accc1, decl, datese, now_number_bill, KIND_A, TextBox7.Text.Trim, "0", old_orderz, "0", "", "0", "", "0", TextBox17.Text.Trim, ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, datese_ne, "", "", ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, TextBox4.Text.Trim, "", ToolStripLabel3.Text, "", "", "", "")
                Insert_record9("daily", "0", counts, per_accc2, decl, datese, KIND_A & " " & now_number_bill, KIND_A, ToolStripLabel3.Text, DomainUpDown1.Text, "0", old_orderz, "0", "0", "0", ComboBox19.Text.Trim, TextBox17.Text.Trim, "0", ComboBox3.Text, TextBox1.Text.Trim, KIND_E, KIND_R, now_number_bill, datese_ne, ToolStripComboBox2.Text.Trim(), "", ToolStripComboBox4.Text, "", "", "", "", "", "", "", "")

            End If
            ' Leaving inside the Try still runs the Finally, which hides Panel2 and enables the
            ' grid again, after success and failure alike.
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2567")
        Finally
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Shared by qr01 and qr02: qr02 writes qr002, qr004 and qr005, and qr01 writes all ten.
    ''' </summary>
    Dim qr001, qr002, qr003, qr004, qr005, qr006, qr007, qr008, qr009, qr010 As String

    ''' <summary>
    ''' Builds the tag-length-value tax QR (seller, VAT number, time stamp, total with VAT, VAT)
    ''' into PictureBox7 and PictureBox8, as Form167's qr02 does.
    ''' </summary>
    Private Sub qr02()
        'qr02 tamam
        Try

            Dim template_d As String
            Dim template_t As String

            Dim qr1 As String = ""
            Dim qr2 As String = ""

            template_d = ""
            template_t = ""
            ' The seller name and VAT number become tags 01 and 02 only when bas740 and bas741 are
            ' set; an empty one leaves its tag out of the code.
            If bas740 <> "" Then
                template_d = convertTohex("01", bas740)
            End If
            If bas741 <> "" Then
                template_t = convertTohex("02", bas741)
            End If
            ' ------------------
            Dim template_3 As String = ""
            qr1 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "yyyy-MM-dd")
            qr2 = Format(DateTimePicker1.Value.Date.Add(DateTimePicker2.Value.TimeOfDay).ToUniversalTime(), "HH:mm:ss")
            qr002 = qr1 + " " + qr2
            ' The time stamp is the date from DateTimePicker1 and the time from DateTimePicker2,
            ' converted to UTC, in the form yyyy-MM-ddTHH:mm:ssZ with 24-hour time.
            qr002 = qr1 + "T" + qr2 + "Z"
            If qr002 <> "" Then
                template_3 = convertTohex("03", qr002)
            End If
            ' ------------------
            Dim template_4 As String = ""
            ' Tag 04 takes TextBox41 as displayed and tag 05 takes Label25 as displayed, so any
            ' formatting in those texts ends up in the code.
            qr004 = TextBox41.Text
            If qr004 <> "" Then
                template_4 = convertTohex("04", qr004)
            End If
            ' ------------------
            Dim template_5 As String = ""
            qr005 = Label25.Text
            If qr005 <> "" Then
                template_5 = convertTohex("05", qr005)
            End If
            ' ----------------
            Dim template As String = template_d & template_t & template_3 & template_4 & template_5
            ' This form has no TextBox49, so the Base64 text is kept in qr_base64. If the hex is not
            ' valid, HexToBase64 gives "-1" and that text is what gets encoded.
            Dim qr_base64 As String = HexToBase64(template)
            ' ------------------

            Try

                ' The logo is drawn only when bas763 is "1" and PictureBox9 holds an image.
                ' Error-correction level H, the highest of the four QR levels, keeps the code
                ' readable with part of it covered, which leaves room for the logo in the middle.
                If bas763 = "1" And PictureBox9.Image IsNot Nothing Then
                    ' new Bitmap(Image) makes a copy, so the logo can be disposed after drawing
                    ' without touching PictureBox9's own image.
                    Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(qr_base64, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    ' Define logo size and position
                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' getEnclosingRectangle gives left, top, width and height, so indexes 2 and 3
                    ' are the code's width and height. The logo takes 1/3.5 of each, and no more
                    ' than its own size. Example: a code 350 wide gives a logo 100 pixels wide,
                    ' placed at (390 - 100) / 2 = 145 in the 390-pixel image.
                    Dim logoSize As New System.Drawing.Size(
           Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
           Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
                    Dim logoLocation As New System.Drawing.Point(
             CInt((qrBitmap.Width - logoSize.Width) / 2),
           CInt((qrBitmap.Height - logoSize.Height) / 2))

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    ' The code is first drawn onto a 32-bit ARGB bitmap; then a white square is
                    ' filled in the centre and the logo drawn over it.
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using

                    ' Get a graphics object to draw the logo on top of the QR code
                    Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

                    ' Clear the space under the image by filling the background with white
                    qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

                    ' Draw the logo onto the QR code bitmap
                    qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
                    qrGraphics.Dispose()
                    bmp.Dispose()

                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    ' Both picture boxes hold the same Bitmap object.
                    PictureBox8.Image = finalBitmap
                Else
                    ' Without a logo, the same 390-pixel level-H code is copied onto an ARGB
                    ' bitmap and shown as it is.
                    Dim writer As New MultiFormatWriter()
                    Dim hints As New Dictionary(Of EncodeHintType, Object)
                    hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
                    hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
                    Dim matrix As Common.BitMatrix = writer.encode(qr_base64, BarcodeFormat.QR_CODE, 390, 390, hints)

                    ' Create QR code bitmap
                    Dim barcodeWriter As New BarcodeWriter
                    Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)

                    Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

                    ' Create a new bitmap that will be the final result
                    Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
                    Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                        ' Draw the QR code bitmap to the final bitmap
                        g.DrawImage(qrBitmap, 0, 0)
                    End Using
                    ' Display the result in your application.
                    PictureBox7.Image = finalBitmap
                    PictureBox8.Image = finalBitmap

                End If

            Catch ex As Exception
                ' The inner Catch covers encoding and drawing; the outer one covers building the
                ' tag text.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5420")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5419")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one tag-length-value field: the tag, the byte length of mtxt as two hex digits, then
    ''' the UTF-8 bytes as hex. StrToHex must run before Hex(decValue), because it counts the bytes
    ''' into decValue, reset to 0 just before. Example: tag "02" and text "123" give "02" + "03" +
    ''' "313233".
    ''' </summary>
    Public Function convertTohex(ByVal mtag As String, ByVal mtxt As String) As String
        Dim x As String = ""
        decValue = 0
        Dim strUTF As String = StrToHex(mtxt)
        x = Hex(decValue)
        ' A length of 15 or less gives one hex digit, so a leading zero is added; lengths from 0
        ' to 255 fit the two-digit form.
        If Len(x) = 1 Then
            x = "0" & x
        End If
        convertTohex = mtag & x & strUTF
    End Function

    ''' <summary>
    ''' Walks the text one character at a time, adding each character's UTF-8 byte count to decValue
    ''' and appending its bytes as hex. A character outside ASCII counts two or more bytes, which is
    ''' why the length field counts bytes rather than characters.
    ''' </summary>
    Public Function StrToHex(ByRef Datastring As String) As String
        Dim strText As String
        Dim utf8 As System.Text.UTF8Encoding = New System.Text.UTF8Encoding
        Dim encodedBytes() As Byte
        ' The text is encoded and decoded once before the walk. Datastring is passed ByRef but is
        ' not changed.
        encodedBytes = utf8.GetBytes(Datastring)
        strText = utf8.GetString(encodedBytes)
        Dim s As String = ""
        Dim s2 As String = ""
        Dim str As String = ""
        While strText.Length > 0
            s = strText.Substring(0, 1).ToString
            decValue += ToByteArray(s).Length
            s2 = ToHex(ToByteArray(s))
            strText = strText.Substring(1, strText.Length - 1)
            str = str & s2
        End While
        StrToHex = str

    End Function

    Public Function ToByteArray(ByVal data As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(data)
    End Function

    ''' <summary>
    ''' Each byte becomes two lowercase hex digits, so 10 gives "0a"; Convert.ToByte with base 16
    ''' reads them back in HexToBase64.
    ''' </summary>
    Public Function ToHex(ByVal data As Byte()) As String
        Dim s As New System.Text.StringBuilder(String.Empty)
        For Each b As Byte In data
            s.Append(b.ToString("x2"))
        Next
        ToHex = s.ToString()
    End Function

    ''' <summary>
    ''' Reads the hex two digits at a time into bytes and returns them as Base64. "0203313233"
    ''' becomes the bytes 2, 3, 49, 50, 51 and the text "AgMxMjM=". An odd length drops the last
    ''' digit.
    ''' </summary>
    Public Function HexToBase64(ByVal strInput As String) As String
        Try
            Dim arrBytes = New Byte(strInput.Length \ 2 - 1) {}
            For i = 0 To arrBytes.Length - 1
                Dim substring = strInput.Substring(i * 2, 2)
                arrBytes(i) = Convert.ToByte(substring, 16)
            Next
            HexToBase64 = System.Convert.ToBase64String(arrBytes)
        Catch ex As Exception
            HexToBase64 = "-1"
        End Try
    End Function

    ''' <summary>
    ''' Builds the readable invoice QR into PictureBox7, as Form167's qr01 does for quotations.
    ''' </summary>
    Private Sub qr01()

        Try

            nline = Environment.NewLine

            Dim writer As New MultiFormatWriter()
            Dim hints As New Dictionary(Of EncodeHintType, Object)
            hints.Add(EncodeHintType.CHARACTER_SET, "UTF-8")
            hints.Add(EncodeHintType.ERROR_CORRECTION, ErrorCorrectionLevel.H)
            ' Val turns the invoice number and the two amounts into plain numbers before they
            ' become text, so "00125" appears as 125. qr003 carries the 12-hour time with AM/PM.
            qr001 = Val(ToolStripTextBox1.Text.Trim())
            qr002 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            qr003 = Format(DateTimePicker2.Value, "hh:mm tt")
            qr004 = Val(Label26.Text.Trim())
            qr005 = Val(Label25.Text.Trim())
            qr006 = TextBox41.Text.Trim()
            qr007 = TextBox9.Text.Trim()
            qr008 = TextBox28.Text.Trim()
            qr009 = TextBox15.Text.Trim()
            qr010 = bas746

            ' TextBox42 holds the text that is encoded, one labelled field per line: seller, VAT
            ' number, address, document title, number, date and time, then qr007 from TextBox9,
            ' TextBox28 and TextBox15 under the buyer labels, and finally the totals before and
            ' with VAT and the VAT itself.
            TextBox42.Text = bas740 + nline +
                "الرقم الضريبي : " + bas741 + nline +
                "العنوان : " + bas745 + nline +
                "فاتورة مبيعات" + nline +
                "رقم االفاتورة : " + qr001 + nline +
                "التاريخ : " + qr002 + nline +
                "الوقت : " + qr003 + nline +
                "اسم المشتري : " + qr007 + nline +
                "الرقم الضريبي المشتري :" + qr008 + nline +
                "عنوان المشتري : " + qr009 + nline +
                "المجموع قبل الضريبة : " + qr004 + nline +
                "ضريبة القيمة المضافة : " + qr005 + nline +
                "المجموع شامل الضريبة : " + qr006

            ' This code is 500 pixels square at level H, against 390 in qr02.
            Dim matrix As Common.BitMatrix = writer.encode(TextBox42.Text, BarcodeFormat.QR_CODE, 500, 500, hints)
            ' Create QR code bitmap
            Dim barcodeWriter As New BarcodeWriter
            Dim qrBitmap As System.Drawing.Bitmap = barcodeWriter.Write(matrix)
            ' With no logo in PictureBox9 the code is shown without one.
            If PictureBox9.Image Is Nothing Then PictureBox7.Image = qrBitmap : Exit Sub
            ' Unlike qr02, the logo here depends only on PictureBox9 holding an image, not on
            ' bas763, and only PictureBox7 receives the result.
            Dim bmp As New System.Drawing.Bitmap(PictureBox9.Image)

            ' Define logo size and position
            Dim enclosingRect As Integer() = matrix.getEnclosingRectangle()

            ' Sized and centred as in qr02: at most 1/3.5 of the code area, and no larger than the
            ' logo itself.
            Dim logoSize As New System.Drawing.Size(
               Math.Min(CInt(enclosingRect(2) / 3.5), bmp.Width),
               Math.Min(CInt(enclosingRect(3) / 3.5), bmp.Height))
            Dim logoLocation As New System.Drawing.Point(
               CInt((qrBitmap.Width - logoSize.Width) / 2),
               CInt((qrBitmap.Height - logoSize.Height) / 2))

            ' Create a new bitmap that will be the final result
            Dim finalBitmap As New System.Drawing.Bitmap(qrBitmap.Width, qrBitmap.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

                ' Draw the QR code bitmap to the final bitmap
                g.DrawImage(qrBitmap, 0, 0)
            End Using

            ' Get a graphics object to draw the logo on top of the QR code
            Dim qrGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(finalBitmap)

            ' Clear the space under the image by filling the background with white
            qrGraphics.FillRectangle(Brushes.White, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)

            ' Draw the logo onto the QR code bitmap
            qrGraphics.DrawImage(bmp, logoLocation.X, logoLocation.Y, logoSize.Width, logoSize.Height)
            qrGraphics.Dispose()
            ' The logo copy is disposed once it has been drawn onto the final bitmap.
            bmp.Dispose()

            ' Display the result in your application.
            PictureBox7.Image = finalBitmap

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5376")
        End Try

    End Sub
End Class
