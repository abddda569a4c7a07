' When dao is "0", this Exited handler for Process3 loads the bill2 invoice whose number is typed
' in ToolStripTextBox1 onto the form: header fields go into the controls and each line item
' becomes a row of DataGridView1. The invoice is checked first. With ucda "1", an invoice owned by
' another user is swapped for a nearby invoice of the current user; otherwise an invoice ranked
' above urank is swapped for a lower-numbered one the user may see. A number with no lines resets
' the form to defaults for a new invoice, and a scope with no invoices at all hands over to
' ToolStripButton1_Click. The handler shares module-level fields such as now_number_bill,
' invoice_id1, dd, dao and first with the rest of the form. Whatever dao holds, it ends by calling
' TextBox46_TextChanged and one of qr01 or qr02.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports System.Drawing.Printing
Imports System.Management
Imports DevComponents.DotNetBar
Imports Microsoft.Reporting.WinForms
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender and e received here are passed unchanged to ComboBox21_SelectedIndexChanged,
    ''' ToolStripButton1_Click and TextBox46_TextChanged when those handlers are called directly
    ''' further down.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try
            ' Only this block depends on dao. The TextBox46_TextChanged call and the qr01 or qr02
            ' call after End If run whether or not an invoice was loaded.
            If dao = "0" Then
                TabControl1.SelectedTab = TabItem1
                ' The wait cursor is set before the early Exit Sub. The Finally block restores the
                ' default cursor on that path as well.
                Me.Cursor = Cursors.WaitCursor
                ' Val returns 0 for blank or non-numeric text and reads only the leading digits,
                ' so "12x" becomes 12, while "", "abc", "0" and negative numbers all leave without
                ' touching the form.
                If Val(ToolStripTextBox1.Text.Trim) >= 1 Then
                Else
                    Exit Sub
                End If
                ' first is "1" and dooo_103 is 2 while the grid rows are cleared, and both return
                ' to their resting values ("0" and 1) once the clear is done.
                first = "1"
                dooo_103 = 2
                Me.DataGridView1.Rows.Clear()
                dooo_103 = 1
                first = "0"
                ' ucda "1" selects the per-user ownership check, which is always limited to the
                ' branch in ToolStripComboBox2. Any other value selects the rank check, where
                ' bas649 decides whether the branch filter applies.
                If Module1.ucda = "1" Then
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    ' dd1 holds the numeric value, and dd holds what Modify_num returns for it. dd
                    ' is the value bound to @bnumber in every parameterised query below, and
                    ' If(dd, "") sends an empty string when dd is Nothing.
                    dd = Module1.Modify_num(dd1)
                    strSQL19 = "select * from bill2 where bnumber = @bnumber and bill40=@bill40"
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, Module1.CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    ' kk19 is the index of the last returned row, or -1 when nothing matched. When
                    ' the invoice does not exist in this branch, no ownership check happens and
                    ' the requested number goes on unchanged.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' The redirect happens only when the invoice's bname differs from the
                        ' logged-in user. An invoice owned by the current user is loaded as
                        ' requested.
                        If Module1.user_name <> data_row19.Item("bname") Then
                            If btm = "1" Then
                                ' btm picks the search direction within the selected branch: "1"
                                ' looks below the requested number and 2 above it, nearest first
                                ' as the last row is taken. For any other btm, strSQL20 keeps
                                ' whatever text it last held.
                                strSQL20 = "select * from bill2 where bill31='' and bname = @bname and bnumber < @bnumber and brank <= @brank and bill40=@bill40 order by bnumber"

                            ElseIf btm = 2 Then
                                strSQL20 = "select * from bill2 where bill31='' and bname = @bname and bnumber > @bnumber and brank <= @brank and bill40=@bill40 order by bnumber desc"

                            End If
                            ' The redirect query keeps only rows with an empty bill31 that belong
                            ' to the current user, in the selected branch, with brank no higher
                            ' than the user's urank.
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, Module1.CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bname", If(Module1.user_name, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(Module1.urank, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1

                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' invoice_id1 and the text box both take the found number. The
                                ' text box value is what the code reads back further down to
                                ' decide which invoice to load.
                                invoice_id1 = Val(data_row20.Item("bnumber"))
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                ' No invoice qualifies. The number falls back to now_number_bill,
                                ' which is then loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                                invoice_id1 = now_number_bill
                            End If
                        End If
                    End If
                Else
                    ' Without ucda "1", the requested invoice is first looked up with bill31
                    ' empty. bas649 "" searches every branch and bas649 "1" searches only the
                    ' branch in ToolStripComboBox2.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Module1.Modify_num(dd1)
                    If Module1.bas649 = "" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = @bnumber "
                    ElseIf Module1.bas649 = "1" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = @bnumber and bill40=@bill40 "
                    End If
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, Module1.CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    ' @bill40 is added for both query texts. The bas649 "" text simply does not
                    ' reference it.
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' The rank check redirects when the user's urank is below the invoice's
                        ' brank. For example, urank 2 and brank 3 move the user to the
                        ' highest-numbered invoice below the request whose brank is 2 or less.
                        If Module1.urank < data_row19.Item("brank") Then
                            If Module1.bas649 = "" Then
                                ' Unlike the ownership path, this redirect only searches downward.
                                ' The ascending order means the last row read is the nearest lower
                                ' number.
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < @bnumber and brank <= @brank order by bnumber"
                            ElseIf Module1.bas649 = "1" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < @bnumber and brank <= @brank and bill40=@bill40 order by bnumber"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, Module1.CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@brank", If(Module1.urank, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ' If nothing qualifies, the current now_number_bill is shown
                                ' instead, so the invoice already on screen is reloaded.
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                End If

                ' now_number_bill now holds the number to load. That is either the requested
                ' number or the one chosen by a redirect.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Module1.Modify_num(dd)

                ' The top 2 query only serves to learn whether any unflagged invoice exists in
                ' scope. kk18 of -1 sends control to ToolStripButton1_Click instead of loading.
                If Module1.bas649 = "" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' order by bnumber DESC"
                ElseIf Module1.bas649 = "1" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' and bill40=@bill40 order by bnumber DESC"
                End If
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, Module1.CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ' Writing back through now_number_bill normalises the text box, so "007"
                    ' becomes 7.
                    ToolStripTextBox1.Text = now_number_bill
                    invoice_id1 = now_number_bill
                    If Module1.bas649 = "" Then
                        ' Each row of bill2 is one line item of the invoice. The header fields are
                        ' read from the last returned row. Both query texts return the lines in
                        ' serial order.
                        strsql15 = "select * from bill2 where bill31='' and bnumber = @bnumber order by serial"
                    ElseIf Module1.bas649 = "1" Then
                        strsql15 = "select * from bill2 where bill31='' and bnumber = @bnumber and bill40=@bill40 order by serial"
                    End If
                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, Module1.CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No line rows for this number means a new invoice. Every header control is
                    ' reset to a blank, zero or default value from Module1, and old_orderz becomes
                    ' "0".
                    If kk15 < 0 Then
                        Module1.old_orderz = "0"
                        ' ToolStripLabel5 is shown and ToolStripLabel4 hidden, with
                        ' ToolStripButton2 disabled, while the form holds an unsaved new invoice.
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        ToolStripButton2.Enabled = False
                        DateTimePicker1.Value = Now
                        ' Defaults come from module settings: bas42 for the sum type, bas377 for
                        ' ComboBox11, bas38 for ComboBox15, selbox for ComboBox18 and bas753 for
                        ' ComboBox22.
                        ComboBox3.Text = Module1.bas42
                        ComboBox11.Text = Module1.bas377
                        TextBox1.Text = "1"
                        TextBox2.Text = ""
                        TextBox28.Text = ""

                        ' ComboBox21 falls back to its first item. A combo with no items throws
                        ' here, and the outer Catch reports the error.
                        ComboBox21.Text = ComboBox21.Items(0)
                        Label29.Text = "0"
                        TextBox7.Text = ""
                        TextBox43.Text = ""
                        TextBox44.Text = ""
                        Label111.Text = ""
                        Label72.Text = ""
                        Label69.Text = ""

                        TextBox3.Text = ""
                        TextBox15.Text = ""
                        TextBox4.Text = ""
                        ComboBox19.Text = ""
                        ToolStripLabel3.Text = Module1.user_name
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
                        TextBox31.Text = ""
                        TextBox19.Text = ""
                        TextBox32.Text = ""
                        Label78.Text = ""
                        Label84.Text = "0"
                        Label82.Text = "0"

                        ' The caption labels are refilled from module settings each time, while
                        ' their paired text boxes are emptied.
                        Label86.Text = Module1.m_sdis_r
                        TextBox33.Text = ""
                        Label87.Text = Module1.m_tran_rs
                        TextBox34.Text = ""
                        Label89.Text = Module1.rs_not
                        TextBox36.Text = ""
                        Label88.Text = Module1.f_not
                        TextBox35.Text = ""

                        Label96.Text = Module1.bas669
                        TextBox39.Text = ""
                        Label95.Text = Module1.bas671
                        TextBox38.Text = ""

                        Label100.Text = Module1.bas673
                        TextBox37.Text = ""
                        Label98.Text = Module1.bas675
                        TextBox30.Text = ""

                        ' Each show flag pairs one caption label with its text box. "1" shows both
                        ' and "0" hides both; any other value leaves their visibility as it was.
                        If Module1.rsushow = "1" Then
                            Label86.Visible = True
                            TextBox33.Visible = True
                        ElseIf Module1.rsushow = "0" Then
                            Label86.Visible = False
                            TextBox33.Visible = False
                        End If
                        If Module1.rsdshow = "1" Then
                            Label87.Visible = True
                            TextBox34.Visible = True
                        ElseIf Module1.rsdshow = "0" Then
                            Label87.Visible = False
                            TextBox34.Visible = False
                        End If
                        If Module1.rssshow = "1" Then
                            Label89.Visible = True
                            TextBox36.Visible = True
                        ElseIf Module1.rssshow = "0" Then
                            Label89.Visible = False
                            TextBox36.Visible = False
                        End If
                        If Module1.rsnumshow = "1" Then
                            Label88.Visible = True
                            TextBox35.Visible = True
                        ElseIf Module1.rsnumshow = "0" Then
                            Label88.Visible = False
                            TextBox35.Visible = False
                        End If


                        Label25.Text = 0
                        DateTimePicker4.Value = Now
                        DateTimePicker3.Value = Now
                        TextBox11.Text = ""
                        TextBox12.Text = ""
                        TextBox13.Text = ""
                        TextBox14.Text = ""
                        TabControl1.SelectedTab = TabItem1

                        ' rsnscub picks the tab that TabControl2 opens on: "1" gives TabItem3 and
                        ' "0" gives TabItem4.
                        If Module1.rsnscub = "1" Then
                            TabControl2.SelectedTab = TabItem3
                        ElseIf Module1.rsnscub = "0" Then
                            TabControl2.SelectedTab = TabItem4

                        End If

                        ComboBox12.Text = ""
                        ComboBox16.Text = ""
                        ComboBox17.Text = ""
                        ComboBox18.Text = Module1.selbox
                        ComboBox15.Text = Module1.bas38

                        TextBox29.Text = "0"
                        TextBox41.Text = 0
                        TextBox46.Text = 1
                        Label61.Text = 0
                        Label34.Text = 0
                        ComboBox22.Text = Module1.bas753

                        ' A new invoice has no branch yet, so now_branch is cleared before
                        ' Cler_datagrid runs.
                        now_branch = ""

                        Call Cler_datagrid()

                    ElseIf kk15 >= 0 Then
                        ' Header values are read from the last line row. Every line of one invoice
                        ' is expected to carry the same header columns.
                        data_row15 = data_set15.Tables(0).Rows(kk15)

                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False

                        now_number_bill = Val(data_row15.Item("bnumber"))
                        invoice_id1 = Val(data_row15.Item("bnumber"))

                        Module1.old_orderz = Val(data_row15.Item("orderz"))
                        ' ado is 1 while the account text and the bill101 and bill102 values are
                        ' assigned, and 0 again before the account balance label is filled.
                        ado = 1
                        TextBox2.Text = data_row15.Item("acount")
                        ado = 1
                        TextBox28.Text = data_row15.Item("bill101")
                        ComboBox21.Text = data_row15.Item("bill102")
                        TextBox20.Text = data_row15.Item("bill47")
                        ado = 0
                        Label29.Text = data_row15.Item("aco_bal")

                        TextBox7.Text = data_row15.Item("scubnum")
                        TextBox3.Text = data_row15.Item("declaration")
                        TextBox15.Text = data_row15.Item("bill46")

                        TextBox43.Text = data_row15.Item("bill126")
                        TextBox44.Text = data_row15.Item("bill127")
                        Label111.Text = data_row15.Item("bill132")

                        ComboBox19.Text = data_row15.Item("bill7")
                        ' diskind "0", "1" or "2" ticks RadioButton1, RadioButton3 or
                        ' RadioButton4. close_lan "1" and "3" give the Arabic caption for Button4
                        ' and 2 gives the English one; any other diskind leaves the radio buttons
                        ' untouched.
                        If data_row15.Item("diskind") = "0" Then
                            RadioButton1.Checked = True
                            If Module1.close_lan = "1" Then
                                Button4.Text = "خصم بالقيمة"
                            ElseIf Module1.close_lan = 2 Then
                                Button4.Text = "Discount"
                            ElseIf Module1.close_lan = 3 Then
                                Button4.Text = "خصم بالقيمة"
                            End If
                        ElseIf data_row15.Item("diskind") = "1" Then
                            RadioButton3.Checked = True
                            If Module1.close_lan = "1" Then
                                Button4.Text = "خصم بالضرب"
                            ElseIf Module1.close_lan = 2 Then
                                Button4.Text = "Discount rate"
                            ElseIf Module1.close_lan = 3 Then
                                Button4.Text = "خصم بالضرب"
                            End If
                        ElseIf data_row15.Item("diskind") = "2" Then
                            RadioButton4.Checked = True
                            If Module1.close_lan = "1" Then
                                Button4.Text = "خصم بالتقسيم"
                            ElseIf Module1.close_lan = 2 Then
                                Button4.Text = "Discount divide"
                            ElseIf Module1.close_lan = 3 Then
                                Button4.Text = "خصم بالتقسيم"
                            End If
                        End If

                        ' bas30_1 keeps the raw diskind value of the loaded invoice.
                        bas30_1 = data_row15.Item("diskind")
                        ComboBox3.Text = data_row15.Item("sum1")
                        ComboBox11.Text = data_row15.Item("bill50")
                        DomainUpDown1.Text = data_row15.Item("brank")
                        ToolStripComboBox3.Text = data_row15.Item("agent")
                        TextBox1.Text = data_row15.Item("amo2")
                        ComboBox2.Text = data_row15.Item("place")
                        ComboBox13.Text = data_row15.Item("bill25")
                        ' The branch combo is switched to the invoice's own branch bill40. The
                        ' same value goes into branch_A, fff1 and now_branch, so later @bill40
                        ' queries use the loaded invoice's branch.
                        ToolStripComboBox2.Text = data_row15.Item("bill40")
                        branch_A = data_row15.Item("bill40")
                        ToolStripComboBox4.Text = data_row15.Item("bill56")
                        branch_e = data_row15.Item("bill56")
                        ' bill41 is stored in its Arabic form and shown in Arabic or English
                        ' according to close_lan. Values other than the two listed leave
                        ' ComboBox14 unchanged.
                        If data_row15.Item("bill41") = "أمر تسليم" Then
                            If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                                ComboBox14.Text = "أمر تسليم"
                            ElseIf Module1.close_lan = 2 Then
                                ComboBox14.Text = "Order Delivery"
                            End If
                        ElseIf data_row15.Item("bill41") = "مباشر" Then
                            If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                                ComboBox14.Text = "مباشر"
                            ElseIf Module1.close_lan = 2 Then
                                ComboBox14.Text = "Direct"
                            End If
                        End If
                        fff1 = data_row15.Item("bill40")
                        now_branch = data_row15.Item("bill40")
                        fff2 = data_row15.Item("place")

                        ' ToolStripButton10 stays disabled while a saved invoice is on screen.
                        ToolStripButton10.Enabled = False
                        ' payway holds the Arabic pay type and bill17 the English one, and either
                        ' may match. Cash and credit both set dao to "1" and call Lod_c4, while
                        ' card calls Lod_c12 without changing dao.
                        If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then
                            dao = "1"
                            Call Lod_c4()
                        ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                            dao = "1"
                            Call Lod_c4()
                        ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then
                            Call Lod_c12()
                        End If
                        ComboBox4.Text = data_row15.Item("opp_aco")
                        DateTimePicker1.Text = data_row15.Item("bdate")
                        If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                            ComboBox6.Text = data_row15.Item("ppu2")
                        ElseIf Module1.close_lan = "2" Then
                            ComboBox6.Text = data_row15.Item("bill18")
                        End If
                        now_orderz = data_row15.Item("orderz")
                        ToolStripLabel3.Text = data_row15.Item("bname")
                        ToolStripLabel9.Text = data_row15.Item("bill93")
                        ComboBox7.Text = data_row15.Item("m_center")
                        ' An empty cost centre falls back to m_sel, and an empty bill97 falls back
                        ' to bas38.
                        If ComboBox7.Text = "" Then
                            ComboBox7.Text = m_sel
                        End If
                        ComboBox15.Text = data_row15.Item("bill97")
                        If ComboBox15.Text = "" Then
                            ComboBox15.Text = bas38
                        End If
                        ComboBox8.Text = data_row15.Item("m_discount")
                        ComboBox9.Text = data_row15.Item("m_tran")
                        ComboBox10.Text = data_row15.Item("amo4")
                        Label22.Text = data_row15.Item("bill1")
                        ' TextBox40 normally shows bill3. It shows ppu5 only when bas653 is "1"
                        ' and bas738 is neither "" nor "1". text_40 is set to 2 before the
                        ' assignment in every case.
                        If Module1.bas653 = "1" Then
                            text_40 = 2
                            If Module1.bas738 = "" Or Module1.bas738 = "1" Then
                                TextBox40.Text = data_row15.Item("bill3")
                            Else
                                TextBox40.Text = data_row15.Item("ppu5")
                            End If
                        Else
                            text_40 = 2
                            TextBox40.Text = data_row15.Item("bill3")
                        End If

                        TextBox18.Text = data_row15.Item("ppu4")
                        ' dfd103 is 2 only while TextBox6 receives the stored discount. doo_103 is
                        ' set to 2 before TextBox17 and is not reset anywhere in this method.
                        dfd103 = 2
                        TextBox6.Text = data_row15.Item("fdiscount")
                        dfd103 = 1
                        TextBox8.Text = data_row15.Item("transport")
                        Label25.Text = data_row15.Item("amo5")
                        Label2.Text = data_row15.Item("ppu5")
                        doo_103 = 2
                        TextBox17.Text = data_row15.Item("price")
                        ' DateTime.Parse throws on an unparsable bill4. The outer Catch then
                        ' reports it and the grid is never filled.
                        DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                        TextBox4.Text = data_row15.Item("bill13")

                        ' An empty bill43 becomes bas249. Otherwise the name goes through
                        ' Modify_table three times and a top 1 probe is run: if rows come back or
                        ' the probe fails, mtgh4 becomes bas249, and only an existing empty table
                        ' keeps the stored name.
                        mtgh4 = data_row15.Item("bill43")
                        Dim tbl_name As String
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        Else
                            tbl_name = Module1.Modify_table(mtgh4)
                            tbl_name = Module1.Modify_table(tbl_name)
                            tbl_name = Module1.Modify_table(tbl_name)
                            ' The inner Try keeps a failed probe from reaching the outer Catch, so
                            ' loading continues with the fallback.
                            Try
                                strSQL47 = "select top 1 * from " & tbl_name & " "
                                data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, Module1.CSUD)
                                data_set47 = New DataSet
                                data_adapter47.Fill(data_set47)
                                kk47 = data_set47.Tables(0).Rows.Count - 1
                                If kk47 >= 0 Then
                                    mtgh4 = bas249
                                End If
                            Catch ex As Exception
                                mtgh4 = bas249
                            End Try
                        End If
                        If Module1.close_lan = "1" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        ElseIf Module1.close_lan = "2" Then
                            ComboBox1.Text = data_row15.Item("bill17")
                        ElseIf Module1.close_lan = "3" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        End If


                        ' bill11 "1" marks an invoice with a payment record. The labels are shown
                        ' in front, and rows are read from the table named by passing d_payment
                        ' through Modify_table three times, filtered on bnumber and on price equal
                        ' to the literal held in zed49.
                        Label41.Text = data_row15.Item("bill10")
                        If data_row15.Item("bill11") = "1" Then
                            Dim zed49 As String
                            zed49 = "t"
                            Label41.Visible = True
                            Label41.BringToFront()
                            Label42.Visible = True
                            Label42.BringToFront()
                            paypay = Module1.Modify_table(Module1.d_payment)
                            paypay = Module1.Modify_table(paypay)
                            paypay = Module1.Modify_table(paypay)
                            strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & zed49 & "'"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, Module1.CSUD)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1

                            ' For bill16 "i18" or "i2", depk becomes 2 with the currency and due
                            ' date taken from the last matching payment row, or 1 with blanks when
                            ' none matched. "i2" also copies the total into Label99 and bill10
                            ' into TextBox16, and any other bill16 leaves depk, Acc11 and dt2 as
                            ' they were.
                            If data_row15.Item("bill16") = "i18" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    depk = 2
                                    Acc11 = data_row12.Item("amla")
                                    dt2 = data_row12.Item("dedate")
                                Else
                                    depk = 1
                                    Acc11 = ""
                                    dt2 = ""
                                End If
                            ElseIf data_row15.Item("bill16") = "i2" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15.Item("bill10")
                                    depk = 2
                                    Acc11 = data_row12.Item("amla")
                                    dt2 = data_row12.Item("dedate")
                                Else
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15.Item("bill10")
                                    depk = 1
                                    Acc11 = ""
                                    dt2 = ""
                                End If
                            End If
                        ElseIf data_row15.Item("bill11") = "0" Then
                            ' Without a payment record the labels are hidden, depk is "0" and
                            ' TextBox16 shows 0.
                            Label41.Visible = False
                            Label42.Visible = False
                            depk = "0"
                            Acc11 = ""
                            dt2 = ""
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = "0"
                        End If
                        Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        TextBox31.Text = data_row15.Item("bill58")
                        TextBox19.Text = data_row15.Item("bill59")
                        TextBox32.Text = data_row15.Item("bill60")
                        Label78.Text = data_row15.Item("bill61")
                        Label82.Text = data_row15.Item("bill62")
                        Label84.Text = data_row15.Item("bill63")

                        ' These are the same caption and field pairs that the new-invoice branch
                        ' clears, filled here from bill64 to bill67 and bill107 to bill110.
                        Label86.Text = Module1.m_sdis_r
                        TextBox33.Text = data_row15.Item("bill64")
                        Label87.Text = Module1.m_tran_rs
                        TextBox34.Text = data_row15.Item("bill65")
                        Label89.Text = Module1.rs_not
                        TextBox36.Text = data_row15.Item("bill66")
                        Label88.Text = Module1.f_not
                        TextBox35.Text = data_row15.Item("bill67")

                        Label96.Text = Module1.bas669
                        TextBox39.Text = data_row15.Item("bill107")
                        Label95.Text = Module1.bas671
                        TextBox38.Text = data_row15.Item("bill108")

                        Label100.Text = Module1.bas673
                        TextBox37.Text = data_row15.Item("bill109")
                        Label98.Text = Module1.bas675
                        TextBox30.Text = data_row15.Item("bill110")



                        If Module1.rsushow = "1" Then
                            Label86.Visible = True
                            TextBox33.Visible = True
                        ElseIf Module1.rsushow = "0" Then
                            Label86.Visible = False
                            TextBox33.Visible = False
                        End If

                        If Module1.rsdshow = "1" Then
                            Label87.Visible = True
                            TextBox34.Visible = True
                        ElseIf Module1.rsdshow = "0" Then
                            Label87.Visible = False
                            TextBox34.Visible = False
                        End If


                        If Module1.rssshow = "1" Then
                            Label89.Visible = True
                            TextBox36.Visible = True
                        ElseIf Module1.rssshow = "0" Then
                            Label89.Visible = False
                            TextBox36.Visible = False
                        End If


                        If Module1.rsnumshow = "1" Then
                            Label88.Visible = True
                            TextBox35.Visible = True
                        ElseIf Module1.rsnumshow = "0" Then
                            Label88.Visible = False
                            TextBox35.Visible = False
                        End If


                        ' bill37 is assigned through Text, while bill38 goes through
                        ' DateTime.Parse and throws on bad text just as bill4 does.
                        DateTimePicker4.Text = data_row15.Item("bill37")
                        DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))

                        TextBox11.Text = data_row15.Item("bill34")
                        TextBox12.Text = data_row15.Item("bill35")
                        TextBox13.Text = data_row15.Item("bill36")
                        TextBox14.Text = data_row15.Item("bill39")

                        TabControl1.SelectedTab = TabItem1

                        If Module1.rsnscub = "1" Then
                            TabControl2.SelectedTab = TabItem3
                        ElseIf Module1.rsnscub = "0" Then
                            TabControl2.SelectedTab = TabItem4

                        End If

                        TextBox22.Text = data_row15.Item("bill69")
                        ' Each of these descriptive combos has an Arabic column and an English
                        ' column: bill19/bill20, bill71/bill72 and bill75/bill76, chosen by
                        ' close_lan.
                        If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                            ComboBox12.Text = data_row15.Item("bill19")
                        ElseIf Module1.close_lan = "2" Then
                            ComboBox12.Text = data_row15.Item("bill20")
                        End If
                        TextBox9.Text = data_row15.Item("bill22")

                        TextBox25.Text = data_row15.Item("bill70")
                        If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                            ComboBox16.Text = data_row15.Item("bill71")
                        ElseIf Module1.close_lan = "2" Then
                            ComboBox16.Text = data_row15.Item("bill72")
                        End If
                        TextBox24.Text = data_row15.Item("bill73")

                        TextBox27.Text = data_row15.Item("bill74")
                        If Module1.close_lan = "1" Or Module1.close_lan = "3" Then
                            ComboBox17.Text = data_row15.Item("bill75")
                        ElseIf Module1.close_lan = "2" Then
                            ComboBox17.Text = data_row15.Item("bill76")
                        End If
                        TextBox26.Text = data_row15.Item("bill77")

                        TextBox29.Text = data_row15.Item("bill78")
                        ' ComboBox18 receives the same opp_aco value as ComboBox4.
                        ComboBox18.Text = data_row15.Item("opp_aco")

                        ' Val keeps TextBox46 numeric. The TextBox46_TextChanged call near the end
                        ' of the method depends on it.
                        TextBox46.Text = Val(data_row15.Item("bill128"))
                        Label61.Text = data_row15.Item("bill129")
                        Label34.Text = data_row15.Item("bill130")
                        ComboBox22.Text = data_row15.Item("bill131")

                        ' An invoice with no scubnum sets first_update to "0".
                        If TextBox7.Text = "" Then
                            first_update = "0"
                        End If

                        ' Rows.Add(count) adds that many empty rows, so an invoice with 3 lines
                        ' (kk15 = 2) gets 52 rows: rows 0 to 2 are filled below and 49 stay blank.
                        ' The grid was cleared at the top of this method.
                        dooo_103 = 2
                        DataGridView1.Rows.Add(kk15 + 50)
                        dooo_103 = 1
                        Coloring_rows_DataGridView(DataGridView1)
                        AutoNumberDataGridRows(DataGridView1)

                        ' The store names are reloaded into the two store combo columns before any
                        ' cell value is set, so the stored s_house and bill26 values can be found
                        ' in the combo items. The list is ordered by sdef descending.
                        strSQL2 = "select * from stores1 order by sdef DESC"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, Module1.CSUD)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        Column11.Items.Clear()
                        Column18.Items.Clear()
                        ' The string "0" converts to 0 for the loop start. kk2 of -1 skips the
                        ' loop and leaves both columns empty.
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Column11.Items.Add(data_row2.Item("sname"))
                            Column18.Items.Add(data_row2.Item("sname1"))
                        Next
                        ' DoEvents lets queued window messages, including user input, be handled
                        ' before the grid is filled.
                        System.Windows.Forms.Application.DoEvents()

                        ' data_row15 is reassigned to each line in turn. When the loop ends it
                        ' again holds the last row, which is the row read after the loop.
                        For i = "0" To kk15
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
                            DataGridView1.Rows(i).Cells("Column61").Value = data_row15.Item("bill133")
                            DataGridView1.Rows(i).Cells("Column57").Value = data_row15.Item("bill111")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")
                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")
                            Dim xx4 As DataGridViewComboBoxCell
                            xx4 = DataGridView1.Rows(i).Cells("Column4")
                            ' The item is matched by its code in mnumber, trem10 or trem11, and
                            ' the last match supplies the three unit names for this row's unit
                            ' cell. With no match, the cell gets no items and no value.
                            strsql11 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, Module1.CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@amo1", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                xx4.Dispose()
                                xx4.Items.Add(data_row11.Item("unite1"))
                                xx4.Items.Add(data_row11.Item("unite2"))
                                xx4.Items.Add(data_row11.Item("unite3"))
                                xx4.Value = data_row15.Item("unite")
                            End If

                            Dim xx5 As DataGridViewComboBoxCell
                            xx5 = DataGridView1.Rows(i).Cells("Column19")
                            ' The same item query runs a second time to fill Column19 from trem25,
                            ' trem28 and trem29, selecting bill27.
                            strsql11 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, Module1.CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@amo1", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                xx5.Dispose()
                                xx5.Items.Add(data_row11.Item("trem25"))
                                xx5.Items.Add(data_row11.Item("trem28"))
                                xx5.Items.Add(data_row11.Item("trem29"))
                                xx5.Value = data_row15.Item("bill27")
                            End If

                            prii1 = Val(data_row15.Item("ppu"))
                            ' The price is formatted with countn and parsed back, which rounds it
                            ' to that format's decimals. With a format such as "0.00", 12.3456
                            ' becomes 12.35.
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            DataGridView1.Rows(i).Cells("Column60").Value = Val(data_row15.Item("bill114"))
                            DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15.Item("discount"))
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")
                            DataGridView1.Rows(i).Cells("Column44").Value = data_row15.Item("bill98")
                            DataGridView1.Rows(i).Cells("Column49").Value = data_row15.Item("bill99")
                            ' A line with no stored v_end date shows the current date and time.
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
                            DataGridView1.Rows(i).Cells("Column28").Value = data_row15.Item("bill91")
                            ' For the two ComboBox21 categories named here, the three tax columns
                            ' are forced to 0, 0 and 5. Any other category shows the stored sum4,
                            ' bill55 and bill100.
                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(i).Cells("Column29").Value = 0
                                DataGridView1.Rows(i).Cells("Column43").Value = 0
                                DataGridView1.Rows(i).Cells("Column55").Value = 5
                            Else
                                DataGridView1.Rows(i).Cells("Column29").Value = data_row15.Item("sum4")
                                DataGridView1.Rows(i).Cells("Column43").Value = data_row15.Item("bill55")
                                DataGridView1.Rows(i).Cells("Column55").Value = data_row15.Item("bill100")
                            End If
                            ' dg_doo is set to 2 before each of these cells. Empty stored text is
                            ' replaced by a default of 1, 3, 0, 0 and 0 respectively.
                            dg_doo = 2
                            If data_row15.Item("bill134") = "" Then
                                DataGridView1.Rows(i).Cells("Column62").Value = 1
                            Else
                                DataGridView1.Rows(i).Cells("Column62").Value = data_row15.Item("bill134")
                            End If
                            dg_doo = 2
                            If data_row15.Item("bill135") = "" Then
                                DataGridView1.Rows(i).Cells("Column68").Value = 3
                            Else
                                DataGridView1.Rows(i).Cells("Column68").Value = data_row15.Item("bill135")
                            End If
                            dg_doo = 2
                            If data_row15.Item("bill136") = "" Then
                                DataGridView1.Rows(i).Cells("Column69").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column69").Value = data_row15.Item("bill136")
                            End If
                            dg_doo = 2
                            If data_row15.Item("bill137") = "" Then
                                DataGridView1.Rows(i).Cells("Column63").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column63").Value = data_row15.Item("bill137")
                            End If
                            DataGridView1.Rows(i).Cells("Column64").Value = data_row15.Item("bill138")
                            DataGridView1.Rows(i).Cells("Column65").Value = data_row15.Item("bill139")
                            dg_doo = 2
                            If data_row15.Item("bill140") = "" Then
                                DataGridView1.Rows(i).Cells("Column66").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column66").Value = data_row15.Item("bill140")
                            End If
                            DataGridView1.Rows(i).Cells("Column67").Value = data_row15.Item("bill141")
                        Next
                        ' These labels read the last line's bill142 and bill143, because the loop
                        ' left data_row15 on the last row.
                        Label72.Text = data_row15.Item("bill142")
                        Label69.Text = data_row15.Item("bill143")
                    End If

                    ' EndEdit commits any pending cell edit before the totals and the ComboBox21
                    ' handler run.
                    DataGridView1.EndEdit()
                    ' A hidden discount box is forced to 0 so it contributes nothing to later
                    ' calculations.
                    If TextBox6.Visible = False Then
                        TextBox6.Text = 0
                    End If
                    ' The category handler and lap_datagridveiw1 run for both the new-invoice and
                    ' the loaded-invoice paths.
                    Call ComboBox21_SelectedIndexChanged(sender, e)
                    Call lap_datagridveiw1()
                    ' mjmek adds Column3 and Column14 over rows 0 to cr11, using the cr11 and cr12
                    ' values current after lap_datagridveiw1. For example, rows holding 2 and 1,
                    ' then 3 and 0, give 6.
                    mjmek = 0
                    For io As Integer = 0 To cr11 Step 1
                        mjmek = mjmek + DataGridView1.Rows(io).Cells("Column3").Value + DataGridView1.Rows(io).Cells("Column14").Value
                    Next
                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ' The print, save and related toolbar and menu entries are enabled once a form
                    ' state, new or loaded, is in place.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton14.Enabled = True
                    ToolStripButton13.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True
                Else
                    ' No unflagged invoice exists in scope, so control passes to
                    ' ToolStripButton1_Click with the same arguments.
                    Call ToolStripButton1_Click(sender, e)
                End If
                ' dao is "1" only while focus moves to TextBox3 and is "0" again afterwards, so a
                ' later Exited event can reload.
                add_fa = "1"
                ToolStripButton10.Enabled = False
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If
            Call Me.TextBox46_TextChanged(sender, e)
            ' bas764 "0" selects qr02, and every other value selects qr01.
            If Module1.bas764 = "0" Then
                Call qr02()
            Else
                Call qr01()
            End If
        Catch ex As Exception
            ' Any exception stops the load where it happened and shows its message under a fixed
            ' caption. Controls already assigned keep their values, and Finally still restores the
            ' cursor.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4600")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
