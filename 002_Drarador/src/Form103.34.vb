' Loads a saved sales invoice into Form103 when Process3 exits. It reads the number typed in
' ToolStripTextBox1 and may switch it to another invoice the current user is allowed to see. It
' then fills the header controls and DataGridView1 from the bill2 rows for that number. Those rows
' are one per invoice line, in serial order, and the header fields come from the last of them. An
' unused number resets the form to new-invoice defaults, and when bill2 has no row with an empty
' bill31 the method runs ToolStripButton1_Click instead. The load only runs while the shared flag
' dao is 0, and a load that runs to the end leaves dao at 0 before the QR routine chosen by bas764
' runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports ZXing
Imports ZXing.Common
Imports zxing.QrCode
Imports System.Drawing.Bitmap
Imports System.Math
Imports System.Data
Imports Drarador.ArabicNumerals.Converter
Imports QRCoder
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole load sits in one Try. Any exception stops the load at that point, shows its
    ''' message and leaves the controls partly filled. Causes include a failed query, a DBNull read
    ''' into a control or an unparseable date.
    ''' </summary>
    Private Sub Process3_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process3.Exited


        Try
            ' dao is set to 1 during the cash and credit reload and again while TextBox3 takes
            ' focus, and set back to 0 at the end. A call that arrives while dao is not 0 skips
            ' the load and only runs TextBox46_TextChanged and the QR step.
            If dao = 0 Then


                TabControl1.SelectedTab = TabItem1
                Me.Cursor = Cursors.WaitCursor
                ' Val returns 0 for empty or non-numeric text, so a blank box, letters or "0" all
                ' leave here. Exit Sub inside the Try still runs the Finally, which restores the
                ' cursor, but it skips TextBox46_TextChanged and the QR step.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then
                    Exit Sub
                End If
                ' first is "1" and dooo_103 is 2 only while the grid rows are cleared; both go
                ' back to "0" and 1 straight afterwards.
                first = "1"
                dooo_103 = 2
                DataGridView1.Rows.Clear()
                dooo_103 = 1
                first = "0"
                ' With ucda "1" users are kept to their own invoices; otherwise access is decided
                ' by rank. Both branches can only change the number in ToolStripTextBox1, which is
                ' read again after them.
                If ucda = "1" Then
                    ' dd is the form of the number that every bill2 query in this method compares
                    ' bnumber with.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' Here the typed invoice is looked up only in the branch selected in
                    ' ToolStripComboBox2, whatever bas649 holds, and without the bill31 test used
                    ' on the rank path.
                    strSQL19 = "select * from bill2 where bnumber = '" & dd & "' and bill40=@branch"
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set19 = New DataSet()
                    data_adapter19.Fill(data_set19)
                    ' Rows.Count - 1 is the last row's index, or -1 when nothing matched, so an
                    ' invoice with several line rows is judged by its last one. If the number does
                    ' not exist, nothing is switched and the load later falls into the new-invoice
                    ' reset.
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' An invoice saved under another user name starts the search for one of
                        ' the current user's own invoices. The user's own invoice is loaded as
                        ' typed.
                        If user_name <> data_row19.Item("bname") Then
                            If btm = "1" Then
                                ' Rows come back ascending by bnumber for btm "1" and
                                ' descending for btm 2, and the last one is taken. With btm "1"
                                ' that is the highest of the user's numbers below dd; with btm 2
                                ' it is the lowest of the user's numbers above dd.
                                strSQL20 = "select * from bill2 where bill31='' and bname = @uname and bnumber < '" & dd & "' and brank <= @urank and bill40=@branch order by bnumber"
                            ElseIf btm = 2 Then
                                strSQL20 = "select * from bill2 where bill31='' and bname = @uname and bnumber > '" & dd & "' and brank <= @urank and bill40=@branch order by bnumber desc"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            ' If(x, "") sends an empty string instead of Nothing when the shared
                            ' variable has not been set.
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@uname", If(user_name, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", If(urank, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                            data_set20 = New DataSet()
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)

                                ' Both invoice_id1 and the box take the new number. For example,
                                ' with btm "1", a typed 20 and own invoices 8, 12 and 25, the rows
                                ' below 20 come back as 8 then 12, so 12 is shown.
                                invoice_id1 = Val(data_row20.Item("bnumber"))
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                ' The grid was already cleared above, so the invoice shown
                                ' before is loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                                invoice_id1 = now_number_bill
                            End If
                        End If
                    End If
                Else

                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)

                    ' A bas649 of "" searches every branch, while "1" restricts the search to the
                    ' branch in ToolStripComboBox2. The same choice is made for every later bill2
                    ' query in this method.
                    If bas649 = "" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' "
                    ElseIf bas649 = "1" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' and bill40=@branch "
                    End If
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set19 = New DataSet()
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' The number is only switched when the invoice exists and its brank is
                        ' above the user's urank. The search always goes downward, taking the
                        ' highest number below dd whose brank is at most urank. For example, urank
                        ' 2, invoice 15 with brank 3, and lower invoices 9 (brank 1) and 12 (brank
                        ' 2): rows come back 9, then 12, and 12 is shown.
                        If urank < data_row19.Item("brank") Then
                            If bas649 = "" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < '" & dd & "' and brank <= @urank order by bnumber"
                            ElseIf bas649 = "1" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < '" & dd & "' and brank <= @urank and bill40=@branch order by bnumber"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@urank", If(urank, ""))
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                            data_set20 = New DataSet()
                            data_adapter20.Fill(data_set20)
                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)

                                ' Unlike the own-invoice branch, invoice_id1 is not set here; it
                                ' is taken from the final number further down.
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                End If

                ' The number is read again because either branch above may have replaced it. From
                ' here on, now_number_bill and dd refer to the invoice actually loaded.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)
                ' Only whether this query returns any row matters. With no bill2 row whose bill31
                ' is empty (in the selected branch when bas649 is "1"), control passes to
                ' ToolStripButton1_Click instead of loading.
                If bas649 = "" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' order by bnumber DESC"
                ElseIf bas649 = "1" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' and bill40=@branch order by bnumber DESC"
                End If
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                data_set18 = New DataSet()

                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ' The final number is written back to the box and to invoice_id1 whether or
                    ' not line rows exist for it.
                    ToolStripTextBox1.Text = now_number_bill
                    invoice_id1 = now_number_bill
                    If bas649 = "" Then
                        ' Both queries order the lines by serial, so the last line is the
                        ' row read as kk15.
                        strsql15 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' order by serial"
                    ElseIf bas649 = "1" Then
                        strsql15 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' and bill40=@branch order by serial"
                    End If
                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@branch", ToolStripComboBox2.Text)
                    data_set15 = New DataSet()

                    data_adapter15.Fill(data_set15)
                    ' kk15 + 1 is the number of line rows for this invoice. Below zero the number
                    ' is unused, and the form is reset for a new invoice while that number stays
                    ' in the box.
                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    If kk15 < 0 Then
                        ' Controls get empty text, "0", or defaults held in shared variables such
                        ' as bas42, bas377, bas753 and the caption variables. ToolStripLabel5 is
                        ' shown and ToolStripButton2 disabled only on this path.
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
                        TextBox50.Text = ""
                        ' Items(0) is the first entry in ComboBox21's list. An empty list throws
                        ' here, and the outer Catch ends the reset.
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
                        TextBox31.Text = ""
                        TextBox19.Text = ""
                        TextBox32.Text = ""
                        Label78.Text = ""
                        Label84.Text = "0"
                        Label82.Text = "0"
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
                        ' Each caption and text box pair is shown for flag "1" and hidden for "0";
                        ' any other value leaves its visibility unchanged. The load branch repeats
                        ' the same four checks.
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
                        ' rsnscub picks the inner tab of TabControl2 that is shown: "1" gives
                        ' TabItem3 and "0" gives TabItem4.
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
                        TextBox46.Text = 1
                        Label61.Text = 0
                        Label34.Text = 0
                        ComboBox22.Text = bas753
                        ' now_branch is emptied because no saved invoice is open; the load branch
                        ' sets it to the invoice's bill40.
                        now_branch = ""
                        Cler_datagrid()
                    ElseIf kk15 >= 0 Then
                        ' Header fields are read only from the last line row, the one left in
                        ' data_row15.
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False

                        ' now_number_bill and invoice_id1 are set again from the stored bnumber
                        ' through Val.
                        now_number_bill = Val(data_row15.Item("bnumber"))
                        invoice_id1 = Val(data_row15.Item("bnumber"))
                        ' old_orderz holds the Val of orderz, while now_orderz, set later, keeps
                        ' the stored value as it is.
                        old_orderz = Val(data_row15.Item("orderz"))
                        ' ado stays "1" while the account and the bill101, bill150, bill102 and
                        ' bill47 fields are written, and is "0" before the rest. Any handler fired
                        ' by those five assignments reads "1".
                        ado = "1"
                        TextBox2.Text = data_row15.Item("acount")
                        ado = "1"
                        TextBox28.Text = data_row15.Item("bill101")
                        TextBox50.Text = data_row15.Item("bill150")
                        ComboBox21.Text = data_row15.Item("bill102")
                        TextBox20.Text = data_row15.Item("bill47")
                        ado = "0"
                        Label29.Text = data_row15.Item("aco_bal")
                        TextBox7.Text = data_row15.Item("scubnum")
                        TextBox3.Text = data_row15.Item("declaration")
                        TextBox15.Text = data_row15.Item("bill46")
                        TextBox43.Text = data_row15.Item("bill126")
                        TextBox44.Text = data_row15.Item("bill127")
                        Label111.Text = data_row15.Item("bill132")
                        ComboBox19.Text = data_row15.Item("bill7")

                        ' diskind picks the discount kind: "0" by value, "1" by multiplication and
                        ' "2" by division, as the Arabic captions say. close_lan "1" and "3" give
                        ' Arabic captions and "2" English. Any other diskind leaves the radio
                        ' buttons and Button4 unchanged, though bas30_1 still takes it.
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
                        ElseIf data_row15.Item("diskind") = "2" Then
                            RadioButton4.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالتقسيم"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount divide"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالتقسيم"
                            End If
                        End If
                        bas30_1 = data_row15.Item("diskind")
                        ComboBox3.Text = data_row15.Item("sum1")
                        ComboBox11.Text = data_row15.Item("bill50")
                        DomainUpDown1.Text = data_row15.Item("brank")
                        ToolStripComboBox3.Text = data_row15.Item("agent")
                        TextBox1.Text = data_row15.Item("amo2")
                        ComboBox2.Text = data_row15.Item("place")

                        ComboBox13.Text = data_row15.Item("bill25")
                        ' The branch selector is overwritten with the invoice's own bill40, so
                        ' later @branch filters in this form use it. branch_A and branch_e keep
                        ' copies of bill40 and bill56.
                        ToolStripComboBox2.Text = data_row15.Item("bill40")
                        branch_A = data_row15.Item("bill40")
                        ToolStripComboBox4.Text = data_row15.Item("bill56")
                        branch_e = data_row15.Item("bill56")
                        ' bill41 is stored in Arabic, as a delivery order or direct, and is shown
                        ' in English only when close_lan is "2". Any other stored value leaves
                        ' ComboBox14 unchanged.
                        If data_row15.Item("bill41") = "أمر تسليم" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                ComboBox14.Text = "أمر تسليم"
                            ElseIf close_lan = "2" Then
                                ComboBox14.Text = "Order Delivery"
                            End If
                        ElseIf data_row15.Item("bill41") = "مباشر" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                ComboBox14.Text = "مباشر"
                            ElseIf close_lan = "2" Then
                                ComboBox14.Text = "Direct"
                            End If
                        End If
                        fff1 = data_row15.Item("bill40")
                        now_branch = data_row15.Item("bill40")
                        fff2 = data_row15.Item("place")

                        ToolStripButton10.Enabled = False
                        ' The pay way is matched on either the Arabic payway or the English
                        ' bill17. Cash and credit both set dao to 1 before Lod_c4. Card calls
                        ' Lod_c12 and leaves dao at 0. An unmatched pay way calls neither.
                        If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then

                            dao = 1
                            Lod_c4()


                        ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                            dao = 1
                            Lod_c4()


                        ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then

                            Lod_c12()

                        End If



                        ' opp_aco fills both ComboBox4 here and ComboBox18 further down.
                        ComboBox4.Text = data_row15.Item("opp_aco")
                        ' The language decides whether the ppu2 or the bill18 column is shown. The
                        ' same pairing by language is used later for ComboBox1, ComboBox12,
                        ' ComboBox16 and ComboBox17.
                        DateTimePicker1.Text = data_row15.Item("bdate")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox6.Text = data_row15.Item("ppu2")

                        ElseIf close_lan = "2" Then
                            ComboBox6.Text = data_row15.Item("bill18")
                        End If
                        now_orderz = data_row15.Item("orderz")
                        ToolStripLabel3.Text = data_row15.Item("bname")
                        ToolStripLabel9.Text = data_row15.Item("bill93")
                        ComboBox7.Text = data_row15.Item("m_center")
                        ' Empty stored values fall back to the defaults m_sel and bas38.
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

                        ' text_40 is set to 2 before TextBox40 is written in both cases. With
                        ' bas653 "1", a bas738 of "" or "1" shows bill3 and any other value shows
                        ' ppu5. With bas653 not "1", bill3 is always used.
                        If bas653 = "1" Then
                            text_40 = 2
                            If bas738 = "" Or bas738 = "1" Then
                                TextBox40.Text = data_row15.Item("bill3")
                            Else
                                TextBox40.Text = data_row15.Item("ppu5")
                            End If

                        Else
                            text_40 = 2
                            TextBox40.Text = data_row15.Item("bill3")
                        End If
                        TextBox18.Text = data_row15.Item("ppu4")
                        ' dfd103 is 2 only while TextBox6 is written and "1" afterwards. doo_103,
                        ' set to 2 before TextBox17, is not reset in this method.
                        dfd103 = 2
                        TextBox6.Text = data_row15.Item("fdiscount")
                        dfd103 = "1"
                        TextBox8.Text = data_row15.Item("transport")

                        Label25.Text = data_row15.Item("amo5")

                        Label2.Text = data_row15.Item("ppu5")
                        doo_103 = 2
                        TextBox17.Text = data_row15.Item("price")

                        ' DateTime.Parse throws on empty or badly formed text. The outer Catch
                        ' reports it, and the rest of the invoice is then not loaded.
                        DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                        TextBox4.Text = data_row15.Item("bill13")
                        ' mtgh4 starts as the stored bill43, and an empty value gives bas249.
                        ' Otherwise the name goes through Modify_table three times and is probed
                        ' with a one-row select. A row found, or any exception such as a table
                        ' that does not exist, also gives bas249, so only a table that exists but
                        ' is empty keeps bill43.
                        mtgh4 = data_row15.Item("bill43")
                        Dim ar As String
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        Else
                            ar = Modify_table(mtgh4)
                            ar = Modify_table(ar)
                            ar = Modify_table(ar)
                            Try
                                strSQL47 = "select top 1 * from " & ar & " "
                                data_adapter47 = New SqlClient.SqlDataAdapter(strSQL47, CSUD)
                                data_set47 = New DataSet()
                                data_adapter47.Fill(data_set47)
                                kk47 = data_set47.Tables(0).Rows.Count - 1
                                If kk47 >= 0 Then
                                    mtgh4 = bas249
                                End If
                            Catch ex As Exception

                                mtgh4 = bas249
                            End Try
                        End If

                        If close_lan = "1" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = data_row15.Item("bill17")
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        End If

                        Label41.Text = data_row15.Item("bill10")
                        Dim t As String
                        ' bill11 "1" shows Label41 and Label42 and reads payment rows for this
                        ' invoice, with price 't', from the table named by d_payment. With bill16
                        ' "i18" or "i2", depk becomes 2 and amla and dedate come from the last
                        ' matching row; with no match depk is 1 and acc11 and dt2 are blank.
                        If data_row15.Item("bill11") = "1" Then
                            t = "t"
                            Label41.Visible = True
                            Label41.BringToFront()
                            Label42.Visible = True
                            Label42.BringToFront()

                            paypay = Modify_table(d_payment)

                            paypay = Modify_table(paypay)
                            paypay = Modify_table(paypay)
                            ' bnumber is compared with now_number_bill as it stands, not with the
                            ' Modify_num form dd used for bill2.
                            strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & t & "'"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                            data_set12 = New DataSet()
                            data_adapter12.Fill(data_set12)
                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            If data_row15.Item("bill16") = "i18" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    depk = 2
                                    acc11 = data_row12.Item("amla")
                                    dt2 = data_row12.Item("dedate")
                                Else
                                    depk = 1
                                    acc11 = ""
                                    dt2 = ""
                                End If

                            ElseIf data_row15.Item("bill16") = "i2" Then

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
                            End If

                        ElseIf data_row15.Item("bill11") = "0" Then

                            Label41.Visible = False
                            Label42.Visible = False

                            depk = 0
                            acc11 = ""
                            dt2 = ""
                            Label99.Text = TextBox17.Text

                            TextBox16.Text = "0"
                        End If

                        Dim ddddd As String
                        ddddd = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                        TextBox31.Text = data_row15.Item("bill58")
                        TextBox19.Text = data_row15.Item("bill59")
                        TextBox32.Text = data_row15.Item("bill60")
                        Label78.Text = data_row15.Item("bill61")
                        Label82.Text = data_row15.Item("bill62")
                        Label84.Text = data_row15.Item("bill63")
                        ' The captions come from shared variables, not from the row; only the text
                        ' boxes take bill64 to bill67 and bill107 to bill110.
                        Label86.Text = m_sdis_r
                        TextBox33.Text = data_row15.Item("bill64")
                        Label87.Text = m_tran_rs
                        TextBox34.Text = data_row15.Item("bill65")
                        Label89.Text = rs_not
                        TextBox36.Text = data_row15.Item("bill66")
                        Label88.Text = f_not
                        TextBox35.Text = data_row15.Item("bill67")

                        Label96.Text = bas669
                        TextBox39.Text = data_row15.Item("bill107")
                        Label95.Text = bas671
                        TextBox38.Text = data_row15.Item("bill108")
                        Label100.Text = bas673
                        TextBox37.Text = data_row15.Item("bill109")
                        Label98.Text = bas675
                        TextBox30.Text = data_row15.Item("bill110")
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
                        ' bill37 is assigned as text, while bill38 goes through DateTime.Parse and
                        ' throws on bad input, as bill4 does.
                        DateTimePicker4.Text = data_row15.Item("bill37")
                        DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))
                        TextBox11.Text = data_row15.Item("bill34")
                        TextBox12.Text = data_row15.Item("bill35")
                        TextBox13.Text = data_row15.Item("bill36")
                        TextBox14.Text = data_row15.Item("bill39")

                        TabControl1.SelectedTab = TabItem1
                        If rsnscub = "1" Then
                            TabControl2.SelectedTab = TabItem3
                        ElseIf rsnscub = "0" Then
                            TabControl2.SelectedTab = TabItem4
                        End If

                        TextBox22.Text = data_row15.Item("bill69")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox12.Text = data_row15.Item("bill19")
                        ElseIf close_lan = "2" Then
                            ComboBox12.Text = data_row15.Item("bill20")
                        End If

                        TextBox9.Text = data_row15.Item("bill22")
                        TextBox25.Text = data_row15.Item("bill70")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox16.Text = data_row15.Item("bill71")
                        ElseIf close_lan = "2" Then
                            ComboBox16.Text = data_row15.Item("bill72")
                        End If


                        TextBox24.Text = data_row15.Item("bill73")
                        TextBox27.Text = data_row15.Item("bill74")
                        If close_lan = "1" Or close_lan = "3" Then
                            ComboBox17.Text = data_row15.Item("bill75")
                        ElseIf close_lan = "2" Then
                            ComboBox17.Text = data_row15.Item("bill76")
                        End If
                        TextBox26.Text = data_row15.Item("bill77")
                        TextBox29.Text = data_row15.Item("bill78")
                        ComboBox18.Text = data_row15.Item("opp_aco")
                        ' Val turns an empty or non-numeric bill128 into 0.
                        TextBox46.Text = Val(data_row15.Item("bill128"))


                        Label61.Text = data_row15.Item("bill129")
                        Label34.Text = data_row15.Item("bill130")

                        ComboBox22.Text = data_row15.Item("bill131")


                        ' first_update is set to 0 only when the invoice has no scubnum; otherwise
                        ' it keeps its earlier value.
                        If TextBox7.Text = "" Then
                            first_update = 0
                        End If
                        ' While dooo_103 is 2, Rows.Add(count) adds kk15 + 50 empty rows. A
                        ' three-line invoice (kk15 = 2) gets 52 rows: the first three are filled
                        ' below and 49 stay blank.
                        dooo_103 = 2

                        DataGridView1.Rows.Add(50 + kk15)
                        dooo_103 = 1
                        Coloring_rows_DataGridView(DataGridView1)

                        AutoNumberDataGridRows(DataGridView1)
                        ' Store names are loaded into the Column11 and Column18 lists before any
                        ' cell is written, so the s_house and bill26 values set below can match an
                        ' entry. Stores come in descending sdef order.
                        strSQL2 = "select * from stores1 order by sdef DESC"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_set2 = New DataSet()
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        Column11.Items.Clear()
                        Column18.Items.Clear()
                        For i = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Column11.Items.Add(data_row2.Item("sname"))
                            Column18.Items.Add(data_row2.Item("sname1"))
                        Next
                        ' DoEvents lets the form handle pending messages, such as repaints, before
                        ' the per-line loop.
                        Application.DoEvents()
                        ' Grid row i receives line row i in serial order. data_row15 is reused as
                        ' the loop variable and ends on row kk15 again.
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


                            DataGridView1.Rows(i).Cells("Column61").Value = data_row15.Item("bill133")
                            DataGridView1.Rows(i).Cells("Column57").Value = data_row15.Item("bill111")
                            DataGridView1.Rows(i).Cells("Column3").Value = data_row15.Item("amo")
                            DataGridView1.Rows(i).Cells("Column14").Value = data_row15.Item("ppu3")

                            ' Each row's unit list is rebuilt from the treetable1 item whose
                            ' mnumber, trem10 or trem11 equals amo1. With several matches the last
                            ' one wins; with none the cell keeps its list and value.
                            Dim combcc1FID2 As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(i).Cells("Column4"), DataGridViewComboBoxCell)
                            strsql11 = "select * from treetable1 where mnumber = @item or trem10 = @item or trem11 = @item "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@item", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet()
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                combcc1FID2.Items.Clear()
                                combcc1FID2.Items.Add(data_row11.Item("unite1"))
                                combcc1FID2.Items.Add(data_row11.Item("unite2"))
                                combcc1FID2.Items.Add(data_row11.Item("unite3"))
                                combcc1FID2.Value = data_row15.Item("unite")
                            End If
                            ' The same lookup runs again, this time for Column19, which is filled
                            ' from trem25, trem28 and trem29 and set to bill27.
                            Dim combcc1FID As DataGridViewComboBoxCell = DirectCast(DataGridView1.Rows(i).Cells("Column19"), DataGridViewComboBoxCell)
                            strsql11 = "select * from treetable1 where mnumber = @item or trem10 = @item or trem11 = @item "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@item", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet()
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                combcc1FID.Items.Clear()
                                combcc1FID.Items.Add(data_row11.Item("trem25"))
                                combcc1FID.Items.Add(data_row11.Item("trem28"))
                                combcc1FID.Items.Add(data_row11.Item("trem29"))
                                combcc1FID.Value = data_row15.Item("bill27")
                            End If

                            ' ppu is rounded through the format string countn and back to Double.
                            ' For example, with countn "0.00", 12.3456 becomes "12.35" and then
                            ' 12.35.
                            prii1 = Val(data_row15.Item("ppu"))
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            DataGridView1.Rows(i).Cells("Column60").Value = Val(data_row15.Item("bill114"))

                            DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15.Item("discount"))

                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")


                            DataGridView1.Rows(i).Cells("Column44").Value = data_row15.Item("bill98")
                            DataGridView1.Rows(i).Cells("Column49").Value = data_row15.Item("bill99")

                            ' A blank v_end is shown as the current date and time.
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

                            ' For sales to citizens and exports, Column29 and Column43 are forced
                            ' to 0 and Column55 to 5, in place of the stored sum4, bill55 and
                            ' bill100.
                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(i).Cells("Column29").Value = 0
                                DataGridView1.Rows(i).Cells("Column43").Value = 0
                                DataGridView1.Rows(i).Cells("Column55").Value = 5
                            Else
                                DataGridView1.Rows(i).Cells("Column29").Value = data_row15.Item("sum4")
                                DataGridView1.Rows(i).Cells("Column43").Value = data_row15.Item("bill55")
                                DataGridView1.Rows(i).Cells("Column55").Value = data_row15.Item("bill100")
                            End If
                            ' dg_doo is set to 2 before each cell that has a fallback. Empty
                            ' stored values give 1, 3, 0, 0 and 0 for Column62, Column68,
                            ' Column69, Column63 and Column66.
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
                    End If
                    ' After the loop, data_row15 is again row kk15. On the new-invoice path it
                    ' is not assigned in this method, so these two labels are cleared instead.
                    If kk15 >= 0 Then
                        Label72.Text = data_row15.Item("bill142")
                        Label69.Text = data_row15.Item("bill143")
                    Else
                        Label72.Text = ""
                        Label69.Text = ""
                    End If

                    ' EndEdit commits any cell still in edit mode before the calls below read the
                    ' grid.
                    DataGridView1.EndEdit()

                    ' A hidden TextBox6 is forced to 0, so the stored fdiscount does not stay in
                    ' it.
                    If TextBox6.Visible = False Then
                        TextBox6.Text = 0
                    End If

                    ' The ComboBox21 handler is called directly with this event's sender and e, so
                    ' its effects apply to the lines just loaded.
                    ComboBox21_SelectedIndexChanged(sender, e)

                    Lap_datagridveiw1()

                    ' mjmek sums Column3 plus Column14 over rows 0 to cr11 inclusive. For example,
                    ' two rows holding 2 and 1 and 4 and 0 give 7. cr11 and cr12 are read after
                    ' Lap_datagridveiw1 has run.
                    mjmek = 0
                    For rowIndex As Integer = 0 To cr11
                        mjmek = mjmek + DataGridView1.Rows(rowIndex).Cells("Column3").Value + DataGridView1.Rows(rowIndex).Cells("Column14").Value
                    Next

                    Label48.Text = CStr(cr12)
                    Label216.Text = CStr(mjmek)
                    ' These commands are enabled here after a saved invoice is loaded; the reset
                    ' path does not enable them.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True
                    ToolStripButton14.Enabled = True
                    ToolStripButton13.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True

                Else
                    ' This is reached when the probe query found no bill2 row at all with an empty
                    ' bill31.
                    ToolStripButton1_Click(sender, e)

                End If
                ' dao is 1 while TextBox3 takes focus and then goes back to 0, so the next
                ' Process3 exit loads again. first ends at "0" on every path that gets this far.
                add_fa = 1
                ToolStripButton10.Enabled = False
                dao = 1
                TextBox3.Select()
                TextBox3.Focus()
                dao = 0
                first = "0"

            End If

            ' These calls run even when dao was not 0 and the load was skipped, but not after the
            ' early exit for a number below 1. A bas764 of "0" selects qr02; any other value
            ' selects qr01.
            TextBox46_TextChanged(sender, e)
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If


        Catch ex As Exception
            ' Any failure shows its message under a fixed caption, and controls already written
            ' keep their values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4600")
        Finally
            ' The Finally restores the cursor on every exit, including the early Exit Sub and
            ' after an exception.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
