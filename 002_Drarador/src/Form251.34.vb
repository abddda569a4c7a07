' Loads one invoice from the billt1 table into Form251 by number, or resets the form for a new
' invoice when no row has that number. Tyt first decides which number may be shown. When ucda is
' "1", another user's invoice is swapped for the nearest invoice of user_name. Otherwise, an
' invoice whose brank is above urank is swapped for the nearest lower-numbered invoice within
' rank. The chosen number becomes now_number_bill, and all billt1 rows with it are read: the last
' row fills the header controls, each row fills one DataGridView1 line, and treetable1 supplies
' the unit and price choices. Shared form fields such as first, dao, ado, dg_doo and dooo_103 are
' set around control updates, so their order around each assignment matters.
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Partial Public Class Form251
    Inherits Form

    ''' <summary>
    ''' Shows the invoice whose number is in tt1, after replacing tt1 with an allowed number when
    ''' needed. It works through form-level fields and controls rather than a return value, and tt1
    ''' may be reassigned inside.
    ''' </summary>
    Public Sub Tyt(tt1 As String)
        Try
            ' The wait cursor is undone in Finally, which also runs on every Exit Sub inside this
            ' Try.
            Cursor = Cursors.WaitCursor

            ' Val turns an empty or non-numeric entry into 0, so blank text, letters and zero or
            ' negative numbers all leave the form unchanged.
            If Val(tt1) < 1 Then
                Exit Sub
            End If

            ' first is "1" only while the grid is being cleared, then back to "0" for the rest of
            ' the load.
            first = "1"
            Cler_datagrid()
            first = "0"
            ' ucda "1" limits viewing to the current user's own invoices; otherwise the limit is
            ' by rank only.
            If ucda = "1" Then
                dd1 = Val(tt1)
                dd = Modify_num(dd1)

                ' Only whether the requested invoice exists and who owns it is read here; if no
                ' row has the number, nothing is redirected and the load below shows a blank new
                ' invoice.
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' An invoice of user_name passes through unchanged; only another user's
                    ' invoice triggers the search for a replacement.
                    If user_name <> data_row19.Item("bname") Then

                        ' btm "1" looks for a lower number and 2 for a higher one. The list is
                        ' ascending for "1" and descending for 2 and its last row is taken, so
                        ' that is the nearest invoice. Both queries also require brank at or
                        ' below urank.
                        If btm = "1" Then

                            strSQL20 = "select * from billt1 where bname = @bname and bnumber < '" & dd & "' and brank <= @brank order by bnumber"
                        ElseIf btm = 2 Then

                            strSQL20 = "select * from billt1 where bname = @bname and bnumber > '" & dd & "' and brank <= @brank order by bnumber desc"
                        End If
                        ' If btm is neither "1" nor 2, strSQL20 is not assigned here, and the
                        ' adapter runs whatever text it last held.
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", user_name & "")
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank & "")
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        ' Because of the sort order, the last row is the neighbour closest to dd.
                        ' For example, with the user's invoices 3, 7 and 12 and a request for 9,
                        ' btm "1" gives 3, 7 and picks 7, while btm 2 gives 12 and picks 12.
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ' Val turns the stored bnumber into a plain number, and tt1 is updated
                            ' so the load below uses the replacement.
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            ' With no permitted invoice in that direction, the box gets back the
                            ' invoice already shown and the method stops without touching the
                            ' grid.
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If
            Else
                ' Without the per-user limit, the same lookup of the requested invoice is done,
                ' and only its rank is checked.
                dd1 = Val(tt1)
                dd = Modify_num(dd1)
                strSQL19 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' A user may see an invoice only when its brank is not above urank; equal
                    ' ranks pass.
                    If urank < data_row19.Item("brank") Then
                        ' Unlike the per-user search, this one ignores bname and always looks
                        ' downward, taking the highest lower number with an allowed rank.
                        strSQL20 = "select * from billt1 where bnumber < '" & dd & "' and brank <= @brank order by bnumber"
                        data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                        data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", urank & "")
                        data_set20 = New DataSet
                        data_adapter20.Fill(data_set20)
                        kk20 = data_set20.Tables(0).Rows.Count - 1
                        ' For example, with a request for 10 and allowed invoices 4 and 8 below
                        ' it, the ascending list ends with 8, which becomes the new number.
                        If kk20 >= 0 Then
                            data_row20 = data_set20.Tables(0).Rows(kk20)
                            ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            tt1 = ToolStripTextBox1.Text
                        Else
                            ' The same message and restore are used as in the per-user branch, so
                            ' the form keeps the invoice it showed before.
                            MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ToolStripTextBox1.Text = now_number_bill
                            Exit Sub
                        End If
                    End If
                End If

            End If


            ' From here on, now_number_bill holds the number being shown, whether it is the one
            ' typed or the replacement chosen above.
            now_number_bill = Val(tt1)
            dd = now_number_bill
            dd = Modify_num(dd)


            ' Only the row count of this query is used below, so the rest of the load runs only
            ' when billt1 holds at least one invoice; on an empty table nothing is shown or reset.
            strSQL18 = "select top 1 * from billt1 order by bnumber DESC"
            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then
                data_row18 = data_set18.Tables(0).Rows(kk18)

                ' Each row with this number is one item line of the invoice, and all lines repeat
                ' the header columns.
                strsql15 = "select * from billt1 where bnumber = '" & dd & "' "
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                ' No row means a new invoice: the header is set to defaults (bas42, bas377,
                ' today's date, quantity 1) and totals are set to zero.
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
                    ' The grid is cleared again, so the new invoice starts without the earlier
                    ' Cler_datagrid call being relied on.
                    Cler_datagrid()

                ElseIf kk15 >= 0 Then
                    ' The header values come from the last item row; the loop below reuses
                    ' data_row15 and leaves it on that same row again.
                    data_row15 = data_set15.Tables(0).Rows(kk15)
                    With data_row15

                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        ' now_number_bill is reset from the stored value, and old_orderz keeps the
                        ' invoice's orderz as read at load time.
                        now_number_bill = Val(data_row15.Item("bnumber"))
                        old_orderz = Val(data_row15.Item("orderz"))
                        ' ado is "1" only while the account and bill47 boxes are filled, and is
                        ' back to "0" before the next control is set.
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
                        ' diskind picks the discount mode: "0" by value, "1" by multiplying, 2 by
                        ' dividing. Button4's caption follows close_lan, where 1 and 3 share the
                        ' Arabic wording and 2 gives the English text. Any other diskind leaves
                        ' the radio buttons and caption as they were.
                        If data_row15.Item("diskind") = "0" Then
                            RadioButton1.Checked = True
                            If close_lan = 1 Then
                                Button4.Text = "خصم بالقيمة"
                            ElseIf close_lan = 2 Then
                                Button4.Text = "Discount"
                            ElseIf close_lan = 3 Then
                                Button4.Text = "خصم بالقيمة"
                            End If
                        ElseIf data_row15.Item("diskind") = "1" Then
                            RadioButton3.Checked = True
                            If close_lan = 1 Then
                                Button4.Text = "خصم بالضرب"
                            ElseIf close_lan = 2 Then
                                Button4.Text = "Discount rate"
                            ElseIf close_lan = 3 Then
                                Button4.Text = "خصم بالضرب"
                            End If
                        ElseIf data_row15.Item("diskind") = 2 Then
                            RadioButton4.Checked = True
                            If close_lan = 1 Then
                                Button4.Text = "خصم بالتقسيم"
                            ElseIf close_lan = 2 Then
                                Button4.Text = "Discount divide"
                            ElseIf close_lan = 3 Then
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
                        ' The branch and place are kept in branch_A, branch_e, fff1 and fff2 as
                        ' well as in the controls, so other code can compare against the loaded
                        ' values.
                        branch_A = data_row15.Item("bill40")
                        ToolStripComboBox4.Text = data_row15.Item("bill56")
                        branch_e = data_row15.Item("bill56")
                        ' bill41 is stored in Arabic only and shown translated when close_lan is
                        ' 2; any other stored value leaves ComboBox14 unchanged.
                        If data_row15.Item("bill41") = "أمر تسليم" Then
                            If close_lan = 1 Or close_lan = 3 Then
                                ComboBox14.Text = "أمر تسليم"
                            ElseIf close_lan = 2 Then
                                ComboBox14.Text = "Order Delivery"
                            End If
                        ElseIf data_row15.Item("bill41") = "مباشر" Then
                            If close_lan = 1 Or close_lan = 3 Then
                                ComboBox14.Text = "مباشر"
                            ElseIf close_lan = 2 Then
                                ComboBox14.Text = "Direct"
                            End If
                        End If
                        fff1 = data_row15.Item("bill40")
                        fff2 = data_row15.Item("place")
                        ToolStripButton10.Enabled = False

                        ' payway holds the Arabic payment way and bill17 the English one, and
                        ' either match selects the branch. Cash and credit both set dao and call
                        ' Lod_c4, while card calls Lod_c12 without setting dao.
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
                        ' The payment-related text is read from the column of the interface
                        ' language: the Arabic columns for close_lan 1 and 3, the English columns
                        ' for 2.
                        If close_lan = 1 Or close_lan = 3 Then
                            ComboBox6.Text = data_row15.Item("ppu2")
                        ElseIf close_lan = 2 Then
                            ComboBox6.Text = data_row15.Item("bill18")
                        End If

                        now_orderz = data_row15.Item("orderz")
                        ToolStripLabel3.Text = data_row15.Item("bname")

                        ToolStripLabel9.Text = data_row15.Item("bill93")
                        ' text_40 is set to 2 before TextBox40 is filled.
                        text_40 = 2
                        TextBox40.Text = data_row15.Item("bill3")

                        TextBox18.Text = data_row15.Item("ppu4")

                        TextBox6.Text = data_row15.Item("fdiscount")
                        TextBox8.Text = data_row15.Item("transport")
                        Label25.Text = data_row15.Item("amo5")
                        Label22.Text = data_row15.Item("bill1")
                        Label2.Text = data_row15.Item("ppu5")
                        TextBox17.Text = data_row15.Item("price")
                        ' bill4 and bill38 must parse as dates; a bad value throws and is reported
                        ' by the Catch below, leaving the form partly filled.
                        DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                        TextBox4.Text = data_row15.Item("bill13")
                        TextBox11.Text = data_row15.Item("bill34")
                        TextBox12.Text = data_row15.Item("bill35")
                        TextBox13.Text = data_row15.Item("bill36")
                        DateTimePicker4.Text = data_row15.Item("bill37")
                        DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))
                        TextBox14.Text = data_row15.Item("bill39")
                        ' An empty bill43 falls back to bas249, so mtgh4 is never left empty after
                        ' a load.
                        mtgh4 = data_row15.Item("bill43")
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        End If

                        If close_lan = 1 Then
                            ComboBox1.Text = data_row15.Item("payway")
                        ElseIf close_lan = 2 Then
                            ComboBox1.Text = data_row15.Item("bill17")
                        ElseIf close_lan = 3 Then
                            ComboBox1.Text = data_row15.Item("payway")
                        End If

                        If close_lan = 1 Then
                            ComboBox12.Text = data_row15.Item("bill19")
                        ElseIf close_lan = 2 Then
                            ComboBox12.Text = data_row15.Item("bill20")
                        ElseIf close_lan = 3 Then
                            ComboBox12.Text = data_row15.Item("bill19")
                        End If

                        TextBox9.Text = data_row15.Item("bill22")
                        Label41.Text = data_row15.Item("bill10")
                        ' bill11 "1" marks a deferred payment. The payment table name comes from
                        ' d_payment passed three times through Modify_table, and a row whose price
                        ' is "t" supplies its amla and dedate.
                        If data_row15.Item("bill11") = "1" Then
                            Dim price3 = "t"
                            paypay = Modify_table(d_payment)
                            paypay = Modify_table(paypay)
                            paypay = Modify_table(paypay)
                            ' The table name and invoice number are joined into the SQL text, so
                            ' both must already be in a form the database accepts.
                            strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & price3 & "'"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            ' depk records the deferred state: 2 when a payment row exists, "1"
                            ' when bill11 says deferred but no row is found, and "0" when not
                            ' deferred.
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
                            ' Any bill11 other than "1" or "0" leaves depk, acc11, dt2, Label99
                            ' and TextBox16 as they were.
                            depk = "0"
                            acc11 = ""
                            dt2 = ""
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = "0"
                        End If


                        Dim date11 As String
                        ' Prev gets the account, the invoice date as yyyy/MM/dd, ComboBox3's value
                        ' and now_orderz, so it runs only after those controls hold the loaded
                        ' values.
                        date11 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
                        Prev(TextBox2.Text.Trim, date11, ComboBox3.Text, now_orderz)
                        ' An empty scubnum sets first_update to "0"; otherwise first_update keeps
                        ' its earlier value.
                        If TextBox7.Text = "" Then
                            first_update = "0"

                        End If

                        dooo_103 = 2
                        ' Rows.Add with a count adds that many blank rows, kk15 + 1 for the items
                        ' plus 49 spare. For a 3-line invoice kk15 is 2, so 52 rows are added.
                        ' dooo_103 is 2 only during this add.
                        DataGridView1.Rows.Add(kk15 + 50)

                        dooo_103 = 1
                        Coloring_rows_DataGridView(DataGridView1)
                        AutoNumberDataGridRows(DataGridView1)
                        Application.DoEvents()
                        With Me
                            ' Rows 0 through kk15 match the data rows one to one, so grid row i
                            ' always shows item line i.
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

                                ' The unit combo is filled from the treetable1 row whose mname
                                ' equals this line's ppu1. If no such row exists, the cell gets no
                                ' choices and its value is not set.
                                Dim cb As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")
                                strsql11 = "select * from treetable1 where mname = @mname "
                                data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 >= 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    cb.Dispose()

                                    cb.Items.Add(data_row11.Item("unite1"))

                                    cb.Items.Add(data_row11.Item("unite2"))
                                    cb.Items.Add(data_row11.Item("unite3"))
                                    ' The stored unit is set after the three choices are added, so
                                    ' it can match one of the listed units.
                                    cb.Value = data_row15.Item("unite")

                                End If
                                ' The price-list combo is filled from the same treetable1 lookup,
                                ' using the trem25, trem28 and trem29 columns, and its value comes
                                ' from bill27.
                                Dim cbp As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")
                                strsql11 = "select * from treetable1 where mname = @mname "
                                data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mname", data_row15.Item("ppu1").ToString)
                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 >= 0 Then
                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    cbp.Dispose()
                                    cbp.Items.Add(data_row11.Item("trem25"))
                                    cbp.Items.Add(data_row11.Item("trem28"))
                                    cbp.Items.Add(data_row11.Item("trem29"))
                                    cbp.Value = data_row15.Item("bill27")
                                End If
                                prii1 = data_row15.Item("ppu")
                                dg_doo = 2
                                ' The price is formatted with the countn format string and turned
                                ' back into a Double, so the cell holds the value as rounded by
                                ' that format.
                                DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                                dg_doo = 2
                                ' dg_doo is set to 2 again before every numeric cell write in this
                                ' block, so each write sees it at 2.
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
                                ' An empty expiry date shows the current date instead of a blank
                                ' cell.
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

                                ' Column28 is always emptied for loaded lines.
                                DataGridView1.Rows(i).Cells("Column28").Value = ""

                            Next

                        End With


                    End With

                    ' After a stored invoice is loaded, data_row15 is the last item row again,
                    ' the same row the header came from. The blank new invoice keeps its own values.
                    Label22.Text = data_row15.Item("bill1")
                    TextBox40.Text = data_row15.Item("bill3")
                End If

                ' Lap_datagridveiw1 runs for both the new and the loaded invoice, after the grid
                ' holds its rows.
                Lap_datagridveiw1()

                mjmek = "0"
                ' The loop reads rows 0 through cr11, so cr11 must be a valid last index into
                ' DataGridView1; a larger value makes Rows(ka) throw, and the Catch reports it.
                ' Each row adds its Column3 and Column14 values to mjmek.
                For ka = 0 To cr11
                    mjmek = mjmek + DataGridView1.Rows(ka).Cells("Column3").Value + DataGridView1.Rows(ka).Cells("Column14").Value
                Next
                ' cr12 is shown in Label48 and the sum in Label216 as the totals of the grid.
                Label48.Text = cr12
                Label216.Text = mjmek
                ' These menu items and buttons are enabled whether the invoice is new or loaded,
                ' while ToolStripButton10 stays disabled.
                ToolStripMenuItem14.Enabled = True
                ToolStripButton3.Enabled = True
                ToolStripMenuItem24.Enabled = True
                ToolStripButton14.Enabled = True
                ToolStripSplitButton3.Enabled = True
                ToolStripMenuItem26.Enabled = True
                add_fa = "0"

                ToolStripButton10.Enabled = False
                ' dao is "1" only while the focus moves to TextBox3, then it and first are set to
                ' "0" for normal editing.
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If
        Catch mystring As Exception
            ' Any failure in the queries, conversions or grid access ends the load here with the
            ' exception text, and the form keeps whatever was filled before the error.
            MsgBox(mystring.Message, MsgBoxStyle.Exclamation, "DorroRio - A2561")
        Finally
            ' The default cursor is restored on every path, including the early exits and errors.
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
