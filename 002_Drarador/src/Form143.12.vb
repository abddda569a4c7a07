' Loads an invoice into the form when the user leaves the invoice-number box, after first moving
' the requested number to one the user may see. The typed number is checked against billt. With
' ucda = 1, an invoice owned by someone else sends the box to the user's nearest own invoice in
' the direction set by btm. Otherwise, an invoice ranked above urank sends it to the nearest
' lower-numbered invoice whose brank is at most urank. The chosen number becomes now_number_bill,
' and its rows fill the header fields, payment layout and item grid; a number with no rows gets a
' blank-invoice layout instead. The handler shares many form-level fields (dao, first, depk,
' acc11, dt2, now_orderz, mjmek) with other members, and dao keeps it from running again while it
' moves focus at its end.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Management
Imports System.Net.Mail
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing.PrinterSettings
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each Leave of the number box. The whole body is guarded by dao, so nothing happens
    ''' while dao is 1, which the end of this handler sets around its own focus change.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try
            If dao = 0 Then
                ' The Exit Sub below still runs the Finally block, so the wait cursor is always
                ' put back.
                Me.Cursor = Cursors.WaitCursor
                ' Val reads only a leading number, so an empty box, text such as "abc", 0 or a
                ' negative value all leave without loading anything, while "12x" gives 12 and goes
                ' on.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                ' The grid is cleared before any lookup, with first set to 1 only for the length
                ' of the cler_datagrid call.
                first = 1
                cler_datagrid()
                first = 0
                ' ucda chooses the access rule: 1 limits the user to invoices whose bname is their
                ' own, and any other value limits by rank only.
                If ucda = 1 Then
                    ' dd holds the number as returned by Modify_num and is sent as a string
                    ' parameter; the redirect query below reuses the same dd.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from billt where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", dd & "")
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    ' Only the last row of the result is read to learn the owner. An unknown
                    ' number (no rows) skips the redirect and goes straight to loading, where it
                    ' gets the blank-invoice layout.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' An invoice owned by the current user is shown as requested. For example,
                        ' user A types 40 for an invoice of user B, with btm = 1, and A owns 12,
                        ' 35 and 50, all with allowed ranks: the query returns 12 and 35 in
                        ' ascending order, and the last row gives 35.
                        If user_name <> data_row19.Item("bname") Then
                            ' btm = 1 sorts ascending and btm = 2 descending, and the last row is
                            ' taken, so btm = 1 lands on the user's nearest lower number and btm = 2
                            ' on the nearest higher one. Only invoices with brank <= urank count.
                            If btm = 1 Then
                                strSQL20 = "select * from billt where bname = @bname and bnumber < @bnumber and brank <= @brank order by bnumber"
                            ElseIf btm = 2 Then
                                strSQL20 = "select * from billt where bname = @bname and bnumber > @bnumber and brank <= @brank order by bnumber desc"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", dd & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank & "")
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' Val strips any formatting of the stored number, so the box holds
                                ' a plain number that the load step below reads back.
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                ' now_number_bill is not updated until after this check, so it
                                ' still holds the previously shown invoice, and the box is put
                                ' back to it; that invoice is then loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                Else
                    ' Rank-only branch: the owner is ignored, and the invoice is refused only when
                    ' its brank is above the user's urank.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    strSQL19 = "select * from billt where bnumber = @bnumber "
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", dd & "")
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' The redirect here always goes down, whatever btm is. Ascending order
                        ' plus taking the last row gives the highest number below dd with brank <=
                        ' urank, from any owner. For example, urank 2 asking for 40 (brank 3),
                        ' with allowed invoices 12 and 35, ends at 35.
                        If urank < data_row19.Item("brank") Then
                            strSQL20 = "select * from billt where bnumber < @bnumber and brank <= @brank order by bnumber"
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", dd & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank & "")
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                ' As in the owner branch, the box falls back to the invoice that
                                ' was on screen before.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                End If
                ' From here, the number in the box, redirected or not, becomes the current
                ' invoice, and dd is rebuilt from it through Modify_num so the load query uses the
                ' same form as the lookups.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)
                ' Every invoice is read here only to learn whether billt has any row at all; with
                ' an empty table the load is skipped and ToolStripButton1_Click runs instead.
                strSQL18 = "select * from billt order by bnumber"
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ' The box is rewritten from now_number_bill, so it shows the numeric value
                    ' just read, without spaces.
                    ToolStripTextBox1.Text = now_number_bill

                    strsql15 = "select * from billt where bnumber = @bnumber "
                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", dd & "")
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    ' All line rows of the invoice come back. kk15 is the last index, used both to
                    ' pick the header row and as the upper bound of the grid loop.
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows for this number: the form becomes a blank invoice dated now, with
                    ' ToolStripLabel5 shown in place of ToolStripLabel4, TextBox1 and the rank at
                    ' 1, totals at 0, and the owner label set to the current user.
                    If kk15 < 0 Then
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        TextBox1.Text = 1
                        TextBox2.Text = ""
                        Label29.Text = 0
                        TextBox7.Text = ""
                        TextBox3.Text = ""
                        TextBox4.Text = ""
                        ComboBox19.Text = ""
                        ToolStripLabel3.Text = user_name
                        Label22.Text = 0
                        Label2.Text = 0
                        Label47.Text = 0
                        TextBox17.Text = 0
                        TextBox8.Text = 0
                        TextBox18.Text = 0
                        TextBox6.Text = 0
                        DomainUpDown1.Text = 1
                        Label41.Text = "0"
                        Label41.Visible = False
                        Label42.Visible = False
                        ' Languages 1 and 3 give the same layout, and 2 puts ComboBox1 at a
                        ' different position; any other close_lan value leaves it where it was.
                        If close_lan = "1" Then
                            ComboBox1.Location = New Point(4, 125)
                            ComboBox1.Size = New Size(203, 27)
                        ElseIf close_lan = "2" Then
                            ComboBox1.Location = New Point(827, 128)
                            ComboBox1.Size = New Size(203, 27)
                        ElseIf close_lan = "3" Then
                            ComboBox1.Location = New Point(4, 125)
                            ComboBox1.Size = New Size(203, 27)
                        End If

                        cler_datagrid()
                    ElseIf kk15 >= 0 Then
                        ' Header fields come from the last row only, so if rows differ in a header
                        ' column, the last row returned wins.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False

                        ' now_number_bill is taken again from the stored row, and orderz is kept
                        ' twice: as old_orderz here and as now_orderz further down.
                        now_number_bill = Val(data_row15.Item("bnumber"))
                        old_orderz = Val(data_row15.Item("orderz"))
                        TextBox2.Text = data_row15.Item("acount")
                        TextBox7.Text = data_row15.Item("scubnum")
                        TextBox3.Text = data_row15.Item("declaration")
                        ComboBox19.Text = data_row15.Item("bill7")
                        ' diskind picks the discount mode: 0, 1 and 2 check RadioButton1, 3 and 4
                        ' and set Button4's caption in the active language. Any other value leaves
                        ' the buttons and caption as they were.
                        If data_row15.Item("diskind") = 0 Then
                            RadioButton1.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "حسم بالقيمة"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "حسم بالقيمة"
                            End If
                        ElseIf data_row15.Item("diskind") = 1 Then
                            RadioButton3.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "حسم بالضرب"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount rate"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "حسم بالضرب"
                            End If
                        ElseIf data_row15.Item("diskind") = 2 Then
                            RadioButton4.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "حسم بالتقسيم"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount divide"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "حسم بالتقسيم"
                            End If
                        End If
                        ComboBox3.Text = data_row15.Item("sum1")
                        DomainUpDown1.Text = data_row15.Item("brank")
                        ComboBox20.Text = data_row15.Item("agent")
                        TextBox1.Text = data_row15.Item("amo2")
                        ComboBox2.Text = data_row15.Item("place")
                        ComboBox13.Text = data_row15.Item("bill25")
                        ToolStripButton10.Enabled = False
                        ' The payment kind is matched in either its Arabic column (payway) or its
                        ' English column (bill17). Cash and credit both load through lod_c4 and
                        ' card through lod_c12; a value matching none loads neither. This happens
                        ' before ComboBox4 is set from opp_aco.
                        If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then
                            lod_c4()
                        ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                            lod_c4()
                        ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then
                            lod_c12()
                        End If
                        ComboBox4.Text = data_row15.Item("opp_aco")

                        DateTimePicker1.Text = data_row15.Item("bdate")
                        ComboBox6.Text = data_row15.Item("ppu2")
                        now_orderz = data_row15.Item("orderz")

                        ToolStripLabel3.Text = data_row15.Item("bname")
                        ComboBox7.Text = data_row15.Item("m_center")
                        ComboBox8.Text = data_row15.Item("m_discount")
                        ComboBox9.Text = data_row15.Item("m_tran")
                        ComboBox10.Text = data_row15.Item("amo4")
                        Label23.Text = data_row15.Item("bill3")
                        TextBox18.Text = data_row15.Item("ppu4")
                        TextBox6.Text = data_row15.Item("fdiscount")
                        TextBox8.Text = data_row15.Item("transport")
                        Label15.Text = data_row15.Item("sum4")
                        Label25.Text = data_row15.Item("amo5")
                        Label22.Text = data_row15.Item("bill1")
                        Label2.Text = data_row15.Item("ppu5")
                        Label47.Text = data_row15.Item("sum5")
                        TextBox17.Text = data_row15.Item("price")
                        ' DateTime.Parse throws when bill4 is not a readable date. The Catch then
                        ' shows the message, and everything after this point, including the grid,
                        ' stays unfilled.
                        DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                        TextBox4.Text = data_row15.Item("bill13")
                        ' Languages 1 and 3 show the Arabic columns (payway, bill19) and 2 the
                        ' English ones (bill17, bill20). The ComboBox1 text set here drives the
                        ' layout choice below when bill11 is 0.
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

                        ' dt is used only when bill11 is 1, as the price parameter, so the payment
                        ' lookup matches rows whose price column holds "t".
                        Dim dt As String
                        ' bill11 = 1 shows Label41 (holding bill10) and Label42 and narrows
                        ' ComboBox1 to 75 wide. depk then records the payment lookup: 2 when a
                        ' matching row exists, 1 when none does. acc11 and dt2 take that row's
                        ' amla and dedate or are emptied. Values other than 0 or 1 change none of
                        ' these.
                        If data_row15.Item("bill11") = 1 Then
                            dt = "t"
                            Label41.Visible = True
                            Label42.Visible = True
                            If close_lan = "1" Then
                                ComboBox1.Location = New Point(131, 125)
                                ComboBox1.Size = New Size(75, 27)
                            ElseIf close_lan = "2" Then
                                ComboBox1.Location = New Point(827, 128)
                                ComboBox1.Size = New Size(75, 27)
                            ElseIf close_lan = "3" Then
                                ComboBox1.Location = New Point(131, 125)
                                ComboBox1.Size = New Size(75, 27)
                            End If
                            ' The payment table name comes from passing d_payment through
                            ' Modify_table three times and is joined into the SQL text, since a
                            ' table name cannot be sent as a parameter; only bnumber and price are
                            ' parameters.
                            paypay = Modify_table(d_payment)
                            paypay = Modify_table(paypay)
                            paypay = Modify_table(paypay)
                            strsql12 = "select * from " + paypay + " where bnumber = @bnumber and price = @price"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(now_number_bill))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@price", dt)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1

                            ' Several matches are possible; only the last row returned supplies
                            ' acc11 and dt2.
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
                                depk = 1
                                acc11 = ""
                                dt2 = ""
                            End If
                        ElseIf data_row15.Item("bill11") = 0 Then
                            Label41.Visible = False
                            Label42.Visible = False
                            ComboBox1.Location = New Point(4, 125)
                            ComboBox1.Size = New Size(203, 27)
                            depk = 0
                            acc11 = ""
                            dt2 = ""
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = 0
                            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

                                Label41.Visible = False
                                Label42.Visible = False

                                If close_lan = "1" Then
                                    ComboBox1.Location = New Point(4, 125)
                                    ComboBox1.Size = New Size(203, 27)
                                ElseIf close_lan = "2" Then
                                    ComboBox1.Location = New Point(827, 128)
                                    ComboBox1.Size = New Size(203, 27)
                                ElseIf close_lan = "3" Then
                                    ComboBox1.Location = New Point(4, 125)
                                    ComboBox1.Size = New Size(203, 27)
                                End If
                                TextBox9.Visible = False
                                If close_lan = "1" Then
                                    Label42.Text = "دفعة"
                                    Label80.Text = "الصندوق"
                                ElseIf close_lan = "2" Then
                                    Label42.Text = "Deposit"
                                    Label80.Text = "Box"
                                ElseIf close_lan = "3" Then
                                    Label42.Text = "دفعة"
                                    Label80.Text = "الصندوق"
                                End If

                                ComboBox4.Visible = True
                                ComboBox12.Visible = False
                            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then

                                Label41.Visible = False
                                Label42.Visible = False
                                If close_lan = "1" Then
                                    ComboBox1.Location = New Point(4, 125)
                                    ComboBox1.Size = New Size(203, 27)
                                ElseIf close_lan = "2" Then
                                    ComboBox1.Location = New Point(827, 128)
                                    ComboBox1.Size = New Size(203, 27)
                                ElseIf close_lan = "3" Then
                                    ComboBox1.Location = New Point(4, 125)
                                    ComboBox1.Size = New Size(203, 27)
                                End If
                                TextBox9.Visible = False
                                If close_lan = "1" Then
                                    Label42.Text = "دفعة"
                                    Label80.Text = "الصندوق"
                                ElseIf close_lan = "2" Then
                                    Label42.Text = "Deposit"
                                    Label80.Text = "Box"
                                ElseIf close_lan = "3" Then
                                    Label42.Text = "دفعة"
                                    Label80.Text = "الصندوق"
                                End If
                                ComboBox4.Visible = True
                                ComboBox12.Visible = False
                            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "card" Then

                                Label41.Visible = False
                                Label42.Visible = True
                                If close_lan = "1" Then
                                    Label42.Text = "تفويض"
                                    Label80.Text = "البطاقة"
                                ElseIf close_lan = "2" Then
                                    Label42.Text = "Authorization"
                                    Label80.Text = "Card"
                                ElseIf close_lan = "3" Then
                                    Label42.Text = "تفويض"
                                    Label80.Text = "البطاقة"
                                End If

                                ComboBox1.Location = New Point(131, 125)
                                ComboBox1.Size = New Size(75, 27)
                                TextBox9.Visible = True
                                ComboBox4.Visible = False
                                ComboBox12.Visible = True

                            End If

                        End If
                        Dim j As String
                        Dim k, pmas As Integer
                        ' The invoice date goes to prev as text in yyyy/MM/dd form, together with
                        ' the account from TextBox2, the value in ComboBox3 and now_orderz.
                        j = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                        prev(TextBox2.Text.Trim, j, ComboBox3.Text, now_orderz)

                        ' first_update is reset only when the invoice has no scubnum; otherwise it
                        ' keeps whatever value it already had.
                        If TextBox7.Text = "" Then
                            first_update = 0
                        End If

                        ' The loop adds k + 1 rows, since the For bound is inclusive. For example,
                        ' kk15 = 160 (161 rows) gives k = 10 and adds 11 rows. The writes below
                        ' reach index kk15, so the grid must already hold at least 150 rows for
                        ' them to stay in range.
                        If kk15 > 150 Then
                            k = kk15 - 150
                            For pmas = 0 To k
                                DataGridView1.Rows.Add()
                            Next
                        End If
                        ' Each stored row fills the grid row with the same index, so the grid
                        ' follows the order the query returned, which has no ORDER BY.
                        For i = 0 To kk15
                            data_row15 = data_set15.Tables(0).Rows(i)

                            DataGridView1.Rows(i).Cells("Column1").Value = data_row15.Item("amo1")
                            DataGridView1.Rows(i).Cells("Column2").Value = data_row15.Item("ppu1")
                            DataGridView1.Rows(i).Cells("Column15").Value = data_row15.Item("bill12")
                            DataGridView1.Rows(i).Cells("Column12").Value = data_row15.Item("sum2")
                            DataGridView1.Rows(i).Cells("Column13").Value = data_row15.Item("amo3")
                            DataGridView1.Rows(i).Cells("Column21").Value = data_row15.Item("bill2")
                            DataGridView1.Rows(i).Cells("Column22").Value = data_row15.Item("bill29")
                            DataGridView1.Rows(i).Cells("Column23").Value = data_row15.Item("bill30")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")
                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")
                            ' The unit choices depend on the item: treetable1 is searched by the
                            ' item name in ppu1, the last match supplies unite1 to unite3 as
                            ' options, and the stored unite is then selected. An item missing from
                            ' treetable1 leaves this cell's list and value unchanged.
                            Dim cellz As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                            strsql11 = "select * from treetable1 where mname = @mname "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                cellz.Dispose()
                                cellz.Items.Add(data_row11.Item("unite1"))
                                cellz.Items.Add(data_row11.Item("unite2"))
                                cellz.Items.Add(data_row11.Item("unite3"))
                                cellz.Value = data_row15.Item("unite")
                            End If
                            ' The same item lookup is run a second time for Column19, whose
                            ' options come from trem25, trem28 and trem29 and whose selection is
                            ' the stored bill27.
                            Dim cellkz As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                            strsql11 = "select * from treetable1 where mname = @mname "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                cellkz.Dispose()
                                cellkz.Items.Add(data_row11.Item("trem25"))
                                cellkz.Items.Add(data_row11.Item("trem28"))
                                cellkz.Items.Add(data_row11.Item("trem29"))
                                cellkz.Value = data_row15.Item("bill27")
                            End If
                            ' The price is formatted with the countn format string and turned back
                            ' into a Double, so the cell holds the value as rounded by that
                            ' format; a format of "0.00", for instance, would turn 2.456 into
                            ' 2.46.
                            prii1 = data_row15.Item("ppu")
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl((prii1).ToString(countn))
                            DataGridView1.Rows(i).Cells("Column8").Value = data_row15.Item("discount")
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")
                            ' An empty v_end shows the current date instead of a blank cell; a
                            ' database null also counts as empty here, since DBNull converts to an
                            ' empty string.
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

                        Next
                    End If
                    ' lap_datagridveiw1 runs once the grid is filled, and also for an unknown
                    ' number, where the grid was just cleared.
                    lap_datagridveiw1()
                    mjmek = 0
                    ' mjmek adds Column3 and Column14 of rows 0 through cr11 inclusive. For
                    ' example, cr11 = 1 with rows (3, 1) and (2, 0) gives 6. Label216 then shows
                    ' this total and Label48 shows cr12.
                    For m As Integer = 0 To cr11
                        mjmek = mjmek + DataGridView1.Rows(m).Cells("Column3").Value + DataGridView1.Rows(m).Cells("Column14").Value
                    Next
                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ' These toolbar commands are enabled whether a stored invoice or a blank one
                    ' was loaded.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripSplitButton1.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True
                Else
                    ' With no invoices in billt at all, the handler of ToolStripButton1 runs,
                    ' receiving this event's sender and arguments.
                    ToolStripButton1_Click(sender, e)
                End If

                ' add_fa and ToolStripButton10 are set on both paths, including when billt is
                ' empty.
                add_fa = 1

                ToolStripButton10.Enabled = False
                ' dao stays 1 while focus moves to TextBox3, so a Leave raised again by that move
                ' finds the guard set and does nothing. first is cleared once more at the end.
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
                first = 0

            End If
        Catch ex As Exception
            ' Any failure, such as a database error or a column value that will not convert, ends
            ' the load where it happened and shows the exception text; fields already set keep
            ' their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
