' Loads one invoice from the bill2 table into the form when Process3 exits, taking the invoice
' number from ToolStripTextBox1. The handler first checks whether the current user may open that
' number, by bname when ucda is "1" and by brank against urank otherwise, and can rewrite the
' number to a neighbouring invoice. It then reads every bill2 row for the final number, ordered by
' serial. With no rows the form is reset to new-invoice defaults; otherwise the header controls
' are filled from the last row, and each row becomes one DataGridView1 line, with unit lists
' fetched per line. Form-level fields such as now_number_bill, invoice_id1, dao and first carry
' state, and flags such as dooo_103, dfd103, dg_doo and ado take other values around some control
' updates.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Management

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The load runs only while dao is "0". dao is set to "1" inside the load and put back to "0"
    ''' near its end, so after a completed load it is "0" again. Every run that does not leave early
    ''' ends with TextBox46_TextChanged and then qr01 or qr02, whether or not a load happened.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited
        Try
            If dao = "0" Then

                ' Shows the first tab and the wait cursor before the queries start.
                TabControl1.SelectedTab = TabItem1
                Cursor = Cursors.WaitCursor
                ' Val reads the leading number of the trimmed text, so empty or non-numeric text
                ' gives 0 and stops the load, while "12x" gives 12 and continues. Leaving here
                ' also skips the TextBox46_TextChanged and qr01/qr02 calls at the end.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                ' first is "1" and dooo_103 is 2 only while the grid rows are cleared, and both go
                ' back right after. Any code that reads these fields during the clear sees the
                ' temporary values.
                first = "1"
                dooo_103 = Val("2")
                DataGridView1.Rows.Clear()
                dooo_103 = Val("1")
                first = "0"
                ' When ucda is "1", ownership is checked by user name. The invoice with this
                ' number in the selected branch is read, and if its bname is not user_name the
                ' number is replaced by one of the user's own invoices.
                If ucda = "1" Then
                    ' dd is the value Modify_num returns for the typed number. It, not dd1, is
                    ' what the bill2 queries compare bnumber with.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' Unlike the other bill2 lookups in this handler, this one has no bill31
                    ' filter.
                    strSQL19 = "select * from bill2 where bnumber = @dd and bill40=@branch"
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    ' kk19 is the last row index, or -1 when nothing matched. An empty result
                    ' leaves the typed number unchanged, and the load continues with it.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Only a different owner triggers the redirect; the user's own invoice is
                        ' opened as typed.
                        If user_name <> data_row19("bname") Then

                            If btm = "1" Then
                                ' Rows are ordered ascending for btm "1" and descending for btm 2,
                                ' and the last one is taken, so btm "1" lands on the user's highest
                                ' invoice below dd and btm 2 on the user's lowest invoice above dd,
                                ' both in this branch.
                                strSQL20 = "select * from bill2 where bill31='' and bname = @user and bnumber < @dd and brank <= @urank and bill40=@branch order by bnumber"
                            ElseIf btm = 2 Then
                                strSQL20 = "select * from bill2 where bill31='' and bname = @user and bnumber > @dd and brank <= @urank and bill40=@branch order by bnumber desc"
                            End If

                            ' The neighbour search reuses the same dd, urank and branch values as
                            ' the check, so the replacement comes from the branch in
                            ' ToolStripComboBox2.
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@user", user_name)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            ' Writing the found number into ToolStripTextBox1 is what redirects
                            ' the load, because now_number_bill is read back from that box after
                            ' the permission checks.
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                invoice_id1 = Val(data_row20("bnumber"))
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ' With no own invoice to show, the box goes back to the current
                                ' number, which is then loaded again below.
                                ToolStripTextBox1.Text = now_number_bill
                                invoice_id1 = now_number_bill
                            End If

                        End If

                    End If
                Else
                    ' Without ucda "1", the check compares the invoice's brank with urank. An
                    ' invoice whose brank is above urank is replaced by the highest lower number
                    ' whose brank is within urank. For example, with urank 2 and the typed invoice
                    ' at brank 3, the load moves to the largest lower number with brank at most 2.
                    ' This search only goes downward.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' bas649 "1" limits this lookup, and the neighbour, top-2 and item queries
                    ' below, to the branch shown in ToolStripComboBox2. With bas649 empty, all
                    ' branches are searched.
                    If bas649 = "" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = @dd "
                    ElseIf bas649 = "1" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = @dd and bill40=@branch "
                    End If

                    ' @branch is added in both cases. With bas649 empty the query text does not
                    ' reference it, so it is simply not used.
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' Row kk19 is the last matching row, and its brank is what is compared
                        ' with urank.
                        If urank < data_row19("brank") Then

                            If bas649 = "" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < @dd and brank <= @urank order by bnumber"

                            ElseIf bas649 = "1" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < @dd and brank <= @urank and bill40=@branch order by bnumber"

                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@dd", dd)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", urank)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            ' Unlike the ucda branch, this one does not set invoice_id1 here.
                            ' invoice_id1 is set from now_number_bill once the top-2 check below
                            ' passes.
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ToolStripTextBox1.Text = Val(data_row20("bnumber"))
                            Else
                                ' With no lower invoice inside urank, the number falls back to the
                                ' last loaded number, now_number_bill.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill

                            End If

                        End If

                    End If
                End If

                ' now_number_bill is read from the text box after any redirect above, so every
                ' later query works on the final invoice number, passed again through Modify_num.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)


                ' This query only tests whether bill2 holds any row with an empty bill31, within
                ' the branch when bas649 is "1". If it holds none, the work is handed to
                ' ToolStripButton1_Click below instead.
                If bas649 = "" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' order by bnumber DESC"
                ElseIf bas649 = "1" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' and bill40=@branch order by bnumber DESC"
                End If

                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1

                If kk18 >= 0 Then

                    ' The text box and invoice_id1 are both set to now_number_bill here, so the
                    ' two agree whichever permission path ran.
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = now_number_bill
                    invoice_id1 = now_number_bill

                    If bas649 = "" Then
                        ' Each bill2 row with this bnumber is one item line and also carries the
                        ' invoice header fields. Ordering by serial fixes the grid order, and the
                        ' header is later read from the last row.
                        strsql15 = "select * from bill2 where bill31='' and bnumber = @dd order by serial"
                    ElseIf bas649 = "1" Then
                        strsql15 = "select * from bill2 where bill31='' and bnumber = @dd and bill40=@branch order by serial"
                    End If

                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@dd", dd)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows for the number means a new invoice. Every header control is reset to
                    ' empty or to a configured default, old_orderz becomes "0", ToolStripButton2
                    ' is disabled and the grid is emptied through Cler_datagrid.
                    If kk15 < 0 Then
                        old_orderz = "0"
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True
                        ToolStripButton2.Enabled = False
                        DateTimePicker1.Value = Now
                        ComboBox3.Text = bas42
                        ComboBox11.Text = bas377
                        TextBox1.Text = "1"
                        TextBox2.Text = ""
                        TextBox28.Text = ""
                        ' This takes the first entry of ComboBox21's list, so that list must not
                        ' be empty. Otherwise the exception ends the load in the Catch block.
                        ComboBox21.Text = ComboBox21.Items(0)
                        Label29.Text = "0"
                        TextBox7.Text = ""
                        TextBox43.Text = ""
                        TextBox44.Text = ""
                        Label111.Text = ""
                        TextBox3.Text = ""
                        TextBox15.Text = ""
                        TextBox4.Text = ""
                        ComboBox19.Text = ""
                        ' For a new invoice, ToolStripLabel3 shows the current user_name; an
                        ' existing invoice shows the stored bname instead.
                        ToolStripLabel3.Text = user_name
                        ToolStripLabel9.Text = ""
                        Label22.Text = "0"
                        Label2.Text = "0"
                        Label26.Text = "0"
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
                        ' Each label caption here comes from a form-level field (m_sdis_r,
                        ' m_tran_rs, rs_not, f_not, bas669, bas671, bas673, bas675) while the
                        ' matching text box is cleared. The existing-invoice branch fills the same
                        ' pairs from the row.
                        Label86.Text = m_sdis_r
                        TextBox33.Text = ""
                        Label87.Text = m_tran_rs
                        TextBox34.Text = ""
                        Label89.Text = rs_not
                        TextBox36.Text = ""
                        Label88.Text = f_not
                        TextBox35.Text = ""
                        Label96.Text = bas669
                        TextBox39.Text = ""
                        Label95.Text = bas671
                        TextBox38.Text = ""
                        Label100.Text = bas673
                        TextBox37.Text = ""
                        Label98.Text = bas675
                        TextBox30.Text = ""

                        ' Each label and text box pair is shown for flag "1" and hidden for "0".
                        ' Any other flag value leaves the current visibility unchanged.
                        If rsushow = "1" Then
                            Label86.Visible = True
                            TextBox33.Visible = True
                        ElseIf rsushow = "0" Then
                            Label86.Visible = False
                            TextBox33.Visible = False
                        End If
                        If rsdshow = "1" Then
                            Label87.Visible = True
                            TextBox34.Visible = True
                        ElseIf rsdshow = "0" Then
                            Label87.Visible = False
                            TextBox34.Visible = False
                        End If
                        If rssshow = "1" Then
                            Label89.Visible = True
                            TextBox36.Visible = True
                        ElseIf rssshow = "0" Then
                            Label89.Visible = False
                            TextBox36.Visible = False
                        End If
                        If rsnumshow = "1" Then
                            Label88.Visible = True
                            TextBox35.Visible = True
                        ElseIf rsnumshow = "0" Then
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
                        ' rsnscub picks which page of TabControl2 is selected. Values other than
                        ' "1" or "0" keep the current page.
                        If rsnscub = "1" Then
                            TabControl2.SelectedTab = TabItem3
                        ElseIf rsnscub = "0" Then
                            TabControl2.SelectedTab = TabItem4
                        End If
                        ComboBox12.Text = ""
                        ComboBox16.Text = ""
                        ComboBox17.Text = ""
                        ComboBox18.Text = selbox
                        ComboBox15.Text = bas38
                        TextBox29.Text = "0"

                        TextBox41.Text = 0
                        TextBox50.Text = 0
                        Label73.Text = 0

                        TextBox51.Text = 0

                        TextBox17.Text = "0"

                        TextBox46.Text = 1
                        Label61.Text = 0
                        Label34.Text = 0

                        ComboBox22.Text = bas753
                        ' now_branch is emptied for a new invoice, whereas an existing invoice
                        ' sets it from bill40.
                        now_branch = ""

                        Cler_datagrid()
                        Label72.Text = ""
                        Label69.Text = ""
                    ElseIf kk15 >= 0 Then
                        ' The header controls are filled from row kk15, the last item line; only
                        ' this one row is read for them.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False

                        ' now_number_bill and invoice_id1 are taken from the stored bnumber
                        ' through Val, and old_orderz keeps the stored orderz of this invoice.
                        now_number_bill = Val(data_row15("bnumber"))
                        invoice_id1 = Val(data_row15("bnumber"))
                        old_orderz = Val(data_row15("orderz"))
                        ' ado is "1" while TextBox2, TextBox28, ComboBox21 and TextBox20 are set,
                        ' and "0" afterwards. Code that reads ado during those assignments
                        ' therefore sees "1".
                        ado = "1"
                        TextBox2.Text = data_row15("acount")
                        ado = "1"
                        TextBox28.Text = data_row15("bill101")
                        ComboBox21.Text = data_row15("bill102")
                        TextBox20.Text = data_row15("bill47")
                        ado = "0"
                        Label29.Text = data_row15("aco_bal")
                        TextBox7.Text = data_row15("scubnum")

                        TextBox3.Text = data_row15("declaration")
                        TextBox15.Text = data_row15("bill46")
                        TextBox43.Text = data_row15("bill126")
                        TextBox44.Text = data_row15("bill127")
                        Label111.Text = data_row15("bill132")
                        ComboBox19.Text = data_row15("bill7")
                        ' diskind "0", "1" or "2" selects one of three radio buttons and sets
                        ' Button4's caption. close_lan "2" gives the English caption, and "1" or
                        ' "3" the Arabic one. Any other diskind leaves the radio buttons and
                        ' caption as they were, though bas30_1 still copies it.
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
                        bas30_1 = data_row15("diskind")
                        ComboBox3.Text = data_row15("sum1")
                        ComboBox11.Text = data_row15("bill50")
                        DomainUpDown1.Text = data_row15("brank")
                        ToolStripComboBox3.Text = data_row15("agent")
                        TextBox1.Text = data_row15("amo2")
                        ComboBox2.Text = data_row15("place")
                        ComboBox13.Text = data_row15("bill25")
                        ' ToolStripComboBox2 is switched to the invoice's own branch, so the next
                        ' run of this handler filters by that branch.
                        ToolStripComboBox2.Text = data_row15("bill40")
                        branch_A = data_row15("bill40")
                        ToolStripComboBox4.Text = data_row15("bill56")
                        branch_e = data_row15("bill56")
                        ' bill41 holds the Arabic value. It is shown as stored for close_lan "1"
                        ' or "3" and shown as its English pair for "2". Any other stored value
                        ' leaves ComboBox14 unchanged.
                        If data_row15("bill41") = "أمر تسليم" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                ComboBox14.Text = "أمر تسليم"
                            ElseIf close_lan = "2" Then
                                ComboBox14.Text = "Order Delivery"
                            End If
                        ElseIf data_row15("bill41") = "مباشر" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                ComboBox14.Text = "مباشر"
                            ElseIf close_lan = "2" Then
                                ComboBox14.Text = "Direct"
                            End If
                        End If
                        fff1 = data_row15("bill40")
                        now_branch = data_row15("bill40")
                        fff2 = data_row15("place")
                        ToolStripButton10.Enabled = False
                        ' The payment way is matched in either language column, payway or bill17.
                        ' Cash and credit both set dao to "1" before calling Lod_c4, card calls
                        ' Lod_c12 and leaves dao alone, and an unmatched value calls neither.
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

                        ' bdate is applied as text. bill4 and bill38 below go through
                        ' DateTime.Parse, which throws on a value it cannot read and ends the load
                        ' in the Catch block.
                        DateTimePicker1.Text = data_row15("bdate")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox6.Text = data_row15("ppu2")
                        ElseIf close_lan = "2" Then
                            ComboBox6.Text = data_row15("bill18")
                        End If

                        now_orderz = data_row15("orderz")
                        ToolStripLabel3.Text = data_row15("bname")
                        ToolStripLabel9.Text = data_row15("bill93")
                        ComboBox7.Text = data_row15("m_center")
                        ' Empty stored values fall back to the defaults m_sel and bas38.
                        If ComboBox7.Text = "" Then
                            ComboBox7.Text = m_sel
                        End If
                        ComboBox15.Text = data_row15("bill97")
                        If ComboBox15.Text = "" Then
                            ComboBox15.Text = bas38
                        End If

                        ComboBox8.Text = data_row15("m_discount")
                        ComboBox9.Text = data_row15("m_tran")
                        ComboBox10.Text = data_row15("amo4")
                        Label22.Text = data_row15("bill1")

                        ' With bas653 "1", TextBox40 shows bill3 when bas738 is empty or "1", and
                        ' ppu5 for any other bas738. Without bas653 it shows bill3. text_40 is set
                        ' to 2 before the assignment on every path.
                        If bas653 = "1" Then
                            text_40 = Val("2")
                            If bas738 = "" Or bas738 = "1" Then
                                TextBox40.Text = data_row15("bill3")
                            Else
                                TextBox40.Text = data_row15("ppu5")
                            End If
                        Else
                            text_40 = Val("2")
                            TextBox40.Text = data_row15("bill3")
                        End If
                        TextBox18.Text = data_row15("ppu4")
                        ' dfd103 is 2 only while TextBox6 receives the stored fdiscount, and "1"
                        ' after. doo_103 is set to 2 before the following fields and is not set
                        ' back in this method.
                        dfd103 = Val("2")
                        TextBox6.Text = data_row15("fdiscount")
                        dfd103 = "1"
                        TextBox8.Text = data_row15("transport")
                        Label25.Text = data_row15("amo5")
                        Label2.Text = data_row15("ppu5")
                        doo_103 = Val("2")
                        TextBox50.Text = data_row15("bill146")
                        Label73.Text = data_row15("bill147")
                        TextBox51.Text = data_row15("bill148")
                        TextBox17.Text = data_row15("price")
                        DateTimePicker2.Value = DateTime.Parse(data_row15("bill4"))
                        TextBox4.Text = data_row15("bill13")

                        ' mtgh4 starts as the stored bill43. An empty value becomes bas249.
                        ' Otherwise the name goes through Modify_table three times and that table
                        ' is queried. If it has at least one row, or the query fails, mtgh4 is
                        ' replaced by bas249, so the stored name is kept only when the table
                        ' exists and is empty.
                        mtgh4 = data_row15("bill43")
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        Else
                            Dim o As String
                            o = Modify_table(mtgh4)
                            o = Modify_table(o)
                            o = Modify_table(o)
                            Try
                                strSQL47 = "select top 1 * from " & o & " "
                                data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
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

                        ' close_lan "1" and "3" show the Arabic payway, and "2" shows the English
                        ' bill17.
                        If close_lan = "1" Then
                            ComboBox1.Text = data_row15("payway")
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = data_row15("bill17")
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = data_row15("payway")
                        End If
                        Label41.Text = data_row15("bill10")
                        Dim t As String
                        ' bill11 "1" shows Label41 and Label42 and looks up the payment record.
                        ' The table name comes from d_payment through Modify_table three times,
                        ' and matching rows must have this invoice number, sent as a string, and a
                        ' price equal to "t".
                        If data_row15("bill11") = "1" Then
                            t = "t"
                            Label41.Visible = True
                            Label41.BringToFront()
                            Label42.Visible = True
                            Label42.BringToFront()
                            paypay = Modify_table(d_payment)
                            paypay = Modify_table(paypay)
                            paypay = Modify_table(paypay)
                            strsql12 = "select * from " & paypay & " where bnumber =@bnumber and price =@t"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@bnumber", CStr(now_number_bill))
                            data_adapter12.SelectCommand.Parameters.AddWithValue("@t", t)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            ' bill16 "i18" and "i2" both take amla and dedate from the last
                            ' matching payment row and set depk to 2. When no row matched, they
                            ' clear those values and set depk to "1". "i2" also copies TextBox17
                            ' into Label99 and bill10 into TextBox16. Any other bill16 leaves
                            ' depk, acc11 and dt2 as they were.
                            If data_row15("bill16") = "i18" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    depk = Val("2")
                                    acc11 = data_row12("amla")
                                    dt2 = data_row12("dedate")
                                Else
                                    depk = "1"
                                    acc11 = ""
                                    dt2 = ""
                                End If
                            ElseIf data_row15("bill16") = "i2" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15("bill10")
                                    depk = Val("2")
                                    acc11 = data_row12("amla")
                                    dt2 = data_row12("dedate")
                                Else
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15("bill10")
                                    depk = "1"
                                    acc11 = ""
                                    dt2 = ""
                                End If

                            End If
                        ElseIf data_row15("bill11") = "0" Then
                            ' bill11 "0" hides the two labels, sets depk to "0" and empties acc11
                            ' and dt2. TextBox16 then shows 0 and Label99 repeats TextBox17.
                            Label41.Visible = False
                            Label42.Visible = False
                            depk = "0"
                            acc11 = ""
                            dt2 = ""
                            Label99.Text = TextBox17.Text
                            TextBox16.Text = "0"

                        End If

                        ' From bill58 onward the header fields map one to one. The captions of
                        ' Label86 to Label98 come from the same form-level fields as in the
                        ' new-invoice reset, so only the text boxes carry stored data.
                        TextBox31.Text = data_row15("bill58")
                        TextBox19.Text = data_row15("bill59")
                        TextBox32.Text = data_row15("bill60")
                        Label78.Text = data_row15("bill61")
                        Label82.Text = data_row15("bill62")
                        Label84.Text = data_row15("bill63")
                        Label86.Text = m_sdis_r

                        TextBox33.Text = data_row15("bill64")
                        Label87.Text = m_tran_rs
                        TextBox34.Text = data_row15("bill65")
                        Label89.Text = rs_not
                        TextBox36.Text = data_row15("bill66")
                        Label88.Text = f_not
                        TextBox35.Text = data_row15("bill67")
                        Label96.Text = bas669
                        TextBox39.Text = data_row15("bill107")
                        Label95.Text = bas671
                        TextBox38.Text = data_row15("bill108")
                        Label100.Text = bas673
                        TextBox37.Text = data_row15("bill109")
                        Label98.Text = bas675
                        TextBox30.Text = data_row15("bill110")

                        If rsushow = "1" Then
                            Label86.Visible = True
                            TextBox33.Visible = True
                        ElseIf rsushow = "0" Then
                            Label86.Visible = False
                            TextBox33.Visible = False
                        End If
                        If rsdshow = "1" Then
                            Label87.Visible = True
                            TextBox34.Visible = True
                        ElseIf rsdshow = "0" Then
                            Label87.Visible = False
                            TextBox34.Visible = False
                        End If
                        If rssshow = "1" Then
                            Label89.Visible = True
                            TextBox36.Visible = True
                        ElseIf rssshow = "0" Then
                            Label89.Visible = False
                            TextBox36.Visible = False
                        End If
                        If rsnumshow = "1" Then
                            Label88.Visible = True
                            TextBox35.Visible = True
                        ElseIf rsnumshow = "0" Then
                            Label88.Visible = False
                            TextBox35.Visible = False
                        End If
                        ' bill37 is applied as text, while bill38 goes through DateTime.Parse.
                        DateTimePicker4.Text = data_row15("bill37")
                        DateTimePicker3.Value = DateTime.Parse(data_row15("bill38"))
                        TextBox11.Text = data_row15("bill34")
                        TextBox12.Text = data_row15("bill35")
                        TextBox13.Text = data_row15("bill36")
                        TextBox14.Text = data_row15("bill39")
                        TabControl1.SelectedTab = TabItem1
                        If rsnscub = "1" Then
                            TabControl2.SelectedTab = TabItem3
                        ElseIf rsnscub = "0" Then
                            TabControl2.SelectedTab = TabItem4
                        End If

                        ' For the three language column pairs bill19/bill20, bill71/bill72 and
                        ' bill75/bill76, close_lan "2" reads the second column and "1" or "3" the
                        ' first.
                        TextBox22.Text = data_row15("bill69")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox12.Text = data_row15("bill19")
                        ElseIf close_lan = "2" Then
                            ComboBox12.Text = data_row15("bill20")
                        End If
                        TextBox9.Text = data_row15("bill22")
                        TextBox25.Text = data_row15("bill70")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox16.Text = data_row15("bill71")
                        ElseIf close_lan = "2" Then
                            ComboBox16.Text = data_row15("bill72")
                        End If
                        TextBox24.Text = data_row15("bill73")
                        TextBox27.Text = data_row15("bill74")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox17.Text = data_row15("bill75")
                        ElseIf close_lan = "2" Then
                            ComboBox17.Text = data_row15("bill76")
                        End If
                        TextBox26.Text = data_row15("bill77")
                        TextBox29.Text = data_row15("bill78")
                        ComboBox18.Text = data_row15("opp_aco")
                        ' bill128 passes through Val, so an empty or non-numeric value shows as 0.
                        TextBox46.Text = Val(data_row15("bill128"))
                        Label61.Text = data_row15("bill129")
                        Label34.Text = data_row15("bill130")
                        ComboBox22.Text = data_row15("bill131")
                        ' An empty scubnum sets first_update to "0"; a filled one leaves
                        ' first_update as it was.
                        If TextBox7.Text = "" Then
                            first_update = "0"
                        End If
                        ' The add creates kk15 + 50 rows, which is the item count plus 49. For 3
                        ' stored lines kk15 is 2 and 52 rows are added, so every index the fill
                        ' loop uses exists and empty rows remain for new lines. dooo_103 is 2 only
                        ' during the add.
                        dooo_103 = Val("2")
                        DataGridView1.Rows.Add(kk15 + 50)
                        dooo_103 = Val("1")
                        Coloring_rows_DataGridView(DataGridView1)
                        AutoNumberDataGridRows(DataGridView1)
                        ' The store names are loaded into the Column11 and Column18 drop-downs
                        ' before any cell value is set, because a combo box cell shows a value
                        ' without a DataError only when that value is among its items.
                        strSQL2 = "select * from stores1 order by sdef DESC"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        Column11.Items.Clear()
                        Column18.Items.Clear()
                        ' i runs from 0 to kk2, with the string "0" converted to a number. With an
                        ' empty stores1 table kk2 is -1 and the lists stay empty.
                        For i = "0" To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Column11.Items.Add(data_row2("sname"))
                            Column18.Items.Add(data_row2("sname1"))
                        Next
                        ' Pending window messages are processed before the per-line loop, which
                        ' sends two treetable1 queries for each item line.
                        Application.DoEvents()
                        ' data_row15 is reassigned on each pass, so after the loop it points at
                        ' row kk15 again, the same row the header came from.
                        For i = "0" To kk15
                            data_row15 = data_set15.Tables(0).Rows(i)
                            DataGridView1.Rows(i).Cells("Column27").Value = data_row15("bill68")
                            DataGridView1.Rows(i).Cells("Column1").Value = data_row15("amo1")
                            DataGridView1.Rows(i).Cells("Column2").Value = data_row15("ppu1")
                            DataGridView1.Rows(i).Cells("Column15").Value = data_row15("bill12")
                            DataGridView1.Rows(i).Cells("Column12").Value = data_row15("sum2")
                            DataGridView1.Rows(i).Cells("Column13").Value = data_row15("amo3")
                            DataGridView1.Rows(i).Cells("Column21").Value = data_row15("bill2")
                            DataGridView1.Rows(i).Cells("Column56").Value = data_row15("bill106")
                            DataGridView1.Rows(i).Cells("Column22").Value = data_row15("bill29")
                            DataGridView1.Rows(i).Cells("Column23").Value = data_row15("bill30")
                            DataGridView1.Rows(i).Cells("Column61").Value = data_row15("bill133")
                            DataGridView1.Rows(i).Cells("Column57").Value = data_row15("bill111")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15("amo")
                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15("ppu3")

                            Dim combo7 As DataGridViewComboBoxCell

                            ' The Column4 unit list comes from the treetable1 row whose mnumber,
                            ' trem10 or trem11 equals the item's amo1. With several matches the
                            ' last one is used, and with none the cell's items and value stay as
                            ' they are.
                            combo7 = CType(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)

                            strsql11 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@amo1", data_row15("amo1").ToString())
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1


                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                combo7.Dispose()
                                combo7.Items.Add(data_row11("unite1"))
                                combo7.Items.Add(data_row11("unite2"))
                                combo7.Items.Add(data_row11("unite3"))
                                combo7.Value = data_row15("unite")
                            End If

                            Dim combo8 As DataGridViewComboBoxCell

                            combo8 = CType(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)

                            ' The same lookup runs a second time to fill Column19 with trem25,
                            ' trem28 and trem29 and select the stored bill27.
                            strsql11 = "select * from treetable1 where mnumber = @amo1 or trem10 = @amo1 or trem11 = @amo1 "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@amo1", data_row15("amo1").ToString())
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1


                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                combo8.Dispose()
                                combo8.Items.Add(data_row11("trem25"))
                                combo8.Items.Add(data_row11("trem28"))
                                combo8.Items.Add(data_row11("trem29"))
                                combo8.Value = data_row15("bill27")
                            End If

                            ' The price is rounded by formatting it with the countn format string
                            ' and converting it back. If countn were "0.00", 12.3456 would become
                            ' 12.35.
                            prii1 = Val(data_row15("ppu"))

                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            ' Val turns empty or non-numeric bill114 and discount values into 0
                            ' instead of failing.
                            DataGridView1.Rows(i).Cells("Column60").Value = Val(data_row15("bill114"))

                            DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15("discount"))
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15("sum3")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15("msum")
                            DataGridView1.Rows(i).Cells("Column44").Value = data_row15("bill98")
                            DataGridView1.Rows(i).Cells("Column49").Value = data_row15("bill99")
                            ' An empty v_end shows the current date instead of the stored text.
                            If data_row15("v_end").ToString.Trim = "" Then
                                DataGridView1.Rows(i).Cells("Column17").Value = Date.Now
                            Else
                                DataGridView1.Rows(i).Cells("Column17").Value = data_row15("v_end")
                            End If
                            DataGridView1.Rows(i).Cells("Column11").Value = data_row15("s_house")
                            DataGridView1.Rows(i).Cells("Column18").Value = data_row15("bill26")

                            DataGridView1.Rows(i).Cells("Column5").Value = data_row15("bill5")
                            DataGridView1.Rows(i).Cells("Column6").Value = data_row15("bill6")
                            DataGridView1.Rows(i).Cells("Column20").Value = data_row15("bill28")
                            DataGridView1.Rows(i).Cells("Column24").Value = data_row15("carde")
                            DataGridView1.Rows(i).Cells("Column25").Value = data_row15("bill44")
                            DataGridView1.Rows(i).Cells("Column26").Value = data_row15("bill57")
                            DataGridView1.Rows(i).Cells("Column28").Value = data_row15("bill91")
                            ' For the two ComboBox21 categories named here, Column29 and Column43
                            ' are forced to 0 and Column55 to 5, whatever the row stores. Any
                            ' other category shows the stored sum4, bill55 and bill100.
                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(i).Cells("Column29").Value = 0
                                DataGridView1.Rows(i).Cells("Column43").Value = 0
                                DataGridView1.Rows(i).Cells("Column55").Value = 5
                            Else
                                DataGridView1.Rows(i).Cells("Column29").Value = data_row15("sum4")
                                DataGridView1.Rows(i).Cells("Column43").Value = data_row15("bill55")
                                DataGridView1.Rows(i).Cells("Column55").Value = data_row15("bill100")
                            End If

                            ' dg_doo is set to "2" before each of these cells. Empty stored values
                            ' get defaults: 1 for Column62, 3 for Column68, and 0 for Column69,
                            ' Column63 and Column66. Column64, Column65 and Column67 take the
                            ' stored text as is.
                            dg_doo = "2"
                            If data_row15("bill134") = "" Then
                                DataGridView1.Rows(i).Cells("Column62").Value = 1
                            Else
                                DataGridView1.Rows(i).Cells("Column62").Value = data_row15("bill134")
                            End If


                            dg_doo = "2"
                            If data_row15("bill135") = "" Then
                                DataGridView1.Rows(i).Cells("Column68").Value = 3
                            Else
                                DataGridView1.Rows(i).Cells("Column68").Value = data_row15("bill135")
                            End If

                            dg_doo = "2"
                            If data_row15("bill136") = "" Then
                                DataGridView1.Rows(i).Cells("Column69").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column69").Value = data_row15("bill136")
                            End If

                            dg_doo = "2"
                            If data_row15("bill137") = "" Then
                                DataGridView1.Rows(i).Cells("Column63").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column63").Value = data_row15("bill137")
                            End If

                            DataGridView1.Rows(i).Cells("Column64").Value = data_row15("bill138")
                            DataGridView1.Rows(i).Cells("Column65").Value = data_row15("bill139")
                            dg_doo = "2"
                            If data_row15("bill140") = "" Then
                                DataGridView1.Rows(i).Cells("Column66").Value = 0
                            Else
                                DataGridView1.Rows(i).Cells("Column66").Value = data_row15("bill140")
                            End If

                            DataGridView1.Rows(i).Cells("Column67").Value = data_row15("bill141")

                        Next
                        ' These are read after the loop, so the two labels come from the last item
                        ' row.
                        Label72.Text = data_row15("bill142")
                        Label69.Text = data_row15("bill143")
                    End If


                    ' Any pending cell edit is committed, for both a new and an existing invoice,
                    ' before ComboBox21's handler and Lap_datagridveiw1 work on the grid.
                    DataGridView1.EndEdit()

                    ' When TextBox6 is hidden, its loaded fdiscount is replaced by 0.
                    If TextBox6.Visible = False Then
                        TextBox6.Text = 0

                    End If
                    ' The ComboBox21 selection handler is called directly with this handler's
                    ' sender and e, so its logic runs for the loaded category once all rows are in
                    ' place.
                    ComboBox21_SelectedIndexChanged(sender, e)
                    Lap_datagridveiw1()
                    mjmek = "0"

                    ' mjmek starts at "0" and adds Column3 and Column14 of rows 0 through cr11.
                    ' cr11 is not set in this method, and it must not pass the last grid row
                    ' index, or the loop throws into the Catch block.
                    For c3 As Integer = "0" To cr11
                        mjmek = mjmek + DataGridView1.Rows(c3).Cells("Column3").Value + DataGridView1.Rows(c3).Cells("Column14").Value
                    Next

                    ' Label48 shows cr12, and Label216 shows the total just summed.
                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ' These menu items and buttons are enabled after a new-invoice reset as well
                    ' as after an existing invoice is loaded.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton14.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True
                Else
                    ' When bill2 has no rows at all (in the branch when bas649 is "1"),
                    ' ToolStripButton1_Click handles the form instead, receiving this handler's
                    ' sender and e.
                    ToolStripButton1_Click(sender, e)
                End If

                ' add_fa becomes 1 and ToolStripButton10 is disabled after every load. TextBox3
                ' receives focus while dao is "1", and dao returns to "0" right after, so the next
                ' exit of Process3 loads again.
                add_fa = Val("1")
                ToolStripButton10.Enabled = False
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If

            ' This runs on every exit event that does not end early, including those where dao was
            ' not "0" and nothing was loaded.
            TextBox46_TextChanged(sender, e)

            ' bas764 "0" calls qr02; any other value, including empty, calls qr01.
            If bas764 = "0" Then

                qr02()
            Else
                qr01()

            End If


        Catch ex As Exception
            ' Style 48 is the exclamation icon, and the message shows the exception text. Every
            ' step after the failing one is skipped. A failure between dao being set to "1" and
            ' its reset leaves dao at "1", and later exit events then skip the load.
            MsgBox(ex.Message, 48, "DorroRio - A4600")
        Finally
            ' Restores the cursor set at the start, whether the handler finishes normally, fails
            ' or leaves through the early Exit Sub.
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
