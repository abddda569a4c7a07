' When Process3 exits, the form reloads one saved invoice from the bill2 table, chosen by the
' number in ToolStripTextBox1, and refills the header controls and DataGridView1 from its rows.
' Before loading, the requested number may be swapped for another one, based on owner or rank
' depending on ucda, btm and bas649. A number with no rows resets the form to defaults, and a
' table with no invoices hands off to ToolStripButton1_Click. Module-level flags such as dao,
' first, ado, dooo_103, dfd103 and dg_doo are set around control updates, and dao must be "0" on
' entry or the loading is skipped. After the load, either qr01 or qr02 runs depending on bas764.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar
Imports zxing
Imports System.Drawing.Printing

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the Exited event of Process3. The whole load sits inside one Try, so a failed query
    ''' or DateTime.Parse stops the load part way, shows the exception text and skips qr01/qr02. The
    ''' Finally block restores the default cursor on every exit path, including the early Exit Sub.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As System.EventArgs) Handles Process3.Exited
        Try
            ' dao works as a re-entry guard. This method sets it to "1" while calling Lod_c4 and
            ' while focusing TextBox3, and whenever it is not "0" the handler skips the load and
            ' goes straight to the qr01/qr02 step.
            If dao = "0" Then
                Me.TabControl1.SelectedTab = Me.TabItem1
                Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' Val gives 0 for empty or non-numeric text, so blank, zero, negative or text
                ' input ends the handler here with the grid untouched. The Finally still resets
                ' the cursor, but qr01/qr02 do not run.
                If Val(ToolStripTextBox1.Text.Trim) < 1 Then Exit Sub
                ' first is "1" and dooo_103 is 2 only while the existing grid rows are removed.
                ' Both return to "0" and 1 as soon as the clear finishes.
                first = "1"
                dooo_103 = 2
                Me.DataGridView1.Rows.Clear()
                dooo_103 = 1
                first = "0"
                ' With ucda = "1", an invoice whose bname is another user is not shown; the number
                ' is redirected to one of the current user's invoices in the selected branch.
                ' Otherwise the check is by rank instead of by owner.
                If ucda = "1" Then
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' The last row of the matching lines supplies bname. If the number is not
                    ' found, kk19 is -1 and the box keeps the requested number, which later leads
                    ' to the empty-invoice path.
                    strSQL19 = "select * from bill2 where bnumber = '" & dd & "' and bill40=@branch"
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' A replacement is searched only when the owner differs; the user's own
                        ' invoice passes through unchanged.
                        If user_name <> data_row19.Item("bname") Then
                            If btm = "1" Then
                                ' Ascending order with the last row taken picks the user's highest
                                ' number below the requested one, limited to rows with bill31
                                ' empty and brank not above urank. Example: user rows 5, 9 and 14,
                                ' request 12, btm "1" gives 9.
                                strSQL20 = "select * from bill2 where bill31='' and bname = @user and bnumber < '" & dd & "' and brank <= @rank and bill40=@branch order by bnumber"
                            ElseIf btm = 2 Then
                                ' This list is descending with the last row taken, so it picks
                                ' the user's lowest number above the requested one, within the
                                ' current branch.
                                strSQL20 = "select * from bill2 where bill31='' and bname = @user and bnumber > '" & dd & "' and brank <= @rank and bill40=@branch order by bnumber desc"
                            End If
                            ' Appending "" to user_name and urank binds them as text, and a
                            ' Nothing value becomes an empty string.
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@user", user_name & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@rank", urank & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)

                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' The box and invoice_id1 both take the found number; the box
                                ' value is read back at the common step below.
                                invoice_id1 = Val(data_row20.Item("bnumber"))
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                ' Tells the user they have no invoices of their own. The box goes
                                ' back to now_number_bill, which is then loaded again below.
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbOKOnly + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                                invoice_id1 = now_number_bill
                            End If
                        End If
                    End If
                Else
                    ' Without ucda = "1", any user may open the number, but a stored row whose
                    ' brank is above urank causes a redirect.
                    dd1 = Val(ToolStripTextBox1.Text.Trim)
                    dd = Modify_num(dd1)
                    ' bas649 "1" limits the bill2 lookups in this handler to the branch in
                    ' ToolStripComboBox2, and an empty bas649 ignores the branch. The @branch
                    ' parameter is added in both cases, but only the branch-filtered text refers
                    ' to it.
                    If bas649 = "" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' "
                    ElseIf bas649 = "1" Then
                        strSQL19 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' and bill40=@branch "
                    End If
                    data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                    data_adapter19.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                    data_set19 = New DataSet
                    data_adapter19.Fill(data_set19)
                    kk19 = data_set19.Tables(0).Rows.Count - 1
                    If kk19 >= 0 Then
                        data_row19 = data_set19.Tables(0).Rows(kk19)
                        ' When urank is below the stored brank, the nearest lower invoice number
                        ' with brank up to urank is taken instead. Example: urank 2, invoice 30
                        ' with brank 3, and allowed invoices 22 and 27 below it gives 27.
                        If urank < data_row19.Item("brank") Then
                            If bas649 = "" Then
                                ' This search has no bname filter, so the replacement can belong
                                ' to any user as long as its rank is allowed.
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < '" & dd & "' and brank <= @rank order by bnumber"
                            ElseIf bas649 = "1" Then
                                strSQL20 = "select * from bill2 where bill31='' and bnumber < '" & dd & "' and brank <= @rank and bill40=@branch order by bnumber"
                            End If
                            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@rank", urank & "")
                            data_adapter20.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                            data_set20 = New DataSet
                            data_adapter20.Fill(data_set20)

                            kk20 = data_set20.Tables(0).Rows.Count - 1
                            If kk20 >= 0 Then
                                data_row20 = data_set20.Tables(0).Rows(kk20)
                                ' Only the box is updated here; invoice_id1 is set from
                                ' now_number_bill further down, once the table is known to hold
                                ' invoices.
                                ToolStripTextBox1.Text = Val(data_row20.Item("bnumber"))
                            Else
                                MsgBox("عذراً لا يوجد فواتير خاصة بك", vbInformation + vbOKOnly + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                ToolStripTextBox1.Text = now_number_bill
                            End If
                        End If
                    End If
                End If

                ' The number that survived the redirection is read back from the box, so
                ' now_number_bill is the number actually loaded.
                now_number_bill = Val(ToolStripTextBox1.Text.Trim)
                dd = now_number_bill
                dd = Modify_num(dd)

                If bas649 = "" Then
                    ' This only tests whether at least one invoice exists (bill31 empty, and in
                    ' the branch when bas649 is "1"). If none exists, the Else at the end hands
                    ' over to ToolStripButton1_Click instead of loading.
                    strSQL18 = "select top 2 * from bill2 where bill31='' order by bnumber DESC"
                ElseIf bas649 = "1" Then
                    strSQL18 = "select top 2 * from bill2 where bill31='' and bill40=@branch order by bnumber DESC"
                End If
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)

                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ' The box and invoice_id1 are set again from now_number_bill, which covers the
                    ' paths that updated only the box.
                    ToolStripTextBox1.Text = now_number_bill
                    invoice_id1 = now_number_bill

                    If bas649 = "" Then
                        ' Each matching row is one line of the invoice, ordered by serial so grid
                        ' rows come out in entry order. Header fields are read from the last of
                        ' these rows.
                        strsql15 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' order by serial"
                    ElseIf bas649 = "1" Then
                        strsql15 = "select * from bill2 where bill31='' and bnumber = '" & dd & "' and bill40=@branch order by serial"
                    End If

                    data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                    data_adapter15.SelectCommand.Parameters.AddWithValue("@branch", Me.ToolStripComboBox2.Text)
                    data_set15 = New DataSet
                    data_adapter15.Fill(data_set15)

                    kk15 = data_set15.Tables(0).Rows.Count - 1
                    ' No rows for this number means an empty invoice. Every header control is
                    ' reset to a default or blank, the grid is cleared through Cler_datagrid, and
                    ' now_branch is emptied.
                    If kk15 < 0 Then

                        ' old_orderz is "0" here, while a loaded invoice sets it from its orderz
                        ' column. Of ToolStripLabel4 and ToolStripLabel5, only ToolStripLabel5 is
                        ' made visible, and only on this path.
                        old_orderz = "0"
                        ToolStripLabel4.Visible = False
                        ToolStripLabel5.Visible = True

                        ToolStripButton2.Enabled = False
                        DateTimePicker1.Value = Now
                        ' The defaults come from module settings: bas42 for ComboBox3 and bas377
                        ' for ComboBox11. ComboBox21 takes its first list item, which throws on an
                        ' empty list and ends the load through the Catch.
                        ComboBox3.Text = bas42
                        ComboBox11.Text = bas377
                        TextBox1.Text = "1"
                        TextBox2.Text = ""
                        TextBox28.Text = ""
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

                        ' The caption labels for the extra fields take their module-level names,
                        ' and the matching text boxes start empty.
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

                        ' Each show flag sets the visibility of a label and its text box together.
                        ' A value other than "1" or "0" leaves their visibility as it was.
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

                        DateTimePicker4.Value = Now
                        DateTimePicker3.Value = Now
                        TextBox11.Text = ""
                        TextBox12.Text = ""
                        TextBox13.Text = ""
                        TextBox14.Text = ""

                        TabControl1.SelectedTab = Me.TabItem1

                        ' rsnscub picks which tab of TabControl2 is shown first; the same choice
                        ' is repeated when a stored invoice is loaded.
                        If rsnscub = "1" Then
                            TabControl2.SelectedTab = Me.TabItem3
                        ElseIf rsnscub = "0" Then
                            TabControl2.SelectedTab = Me.TabItem4
                        End If

                        ComboBox12.Text = ""
                        ComboBox16.Text = ""
                        ComboBox17.Text = ""
                        ComboBox18.Text = selbox
                        TextBox29.Text = "0"

                        now_branch = ""

                        Cler_datagrid()
                        Label72.Text = ""
                        Label69.Text = ""
                    ElseIf kk15 >= 0 Then
                        data_row15 = data_set15.Tables(0).Rows(kk15)
                        ToolStripLabel5.Visible = False
                        ToolStripLabel4.Visible = False
                        ' now_number_bill, invoice_id1 and old_orderz are overwritten from the
                        ' stored row, so later code sees the invoice's own values rather than the
                        ' typed text.
                        now_number_bill = Val(data_row15.Item("bnumber"))
                        invoice_id1 = Val(data_row15.Item("bnumber"))
                        old_orderz = Val(data_row15.Item("orderz"))

                        ' ado is "1" while the customer, doctor, customer category and TextBox20
                        ' are assigned, and "0" for the rest of the header.
                        ado = "1"
                        TextBox2.Text = data_row15.Item("acount") 'العميل
                        ado = "1"
                        TextBox28.Text = data_row15.Item("bill101") ' الطبيب 
                        ComboBox21.Text = data_row15.Item("bill102") ' تصنيف العميل
                        TextBox20.Text = data_row15.Item("bill47") ' دائرة الشؤن الصحية

                        ado = "0"
                        Label29.Text = data_row15.Item("aco_bal")
                        TextBox7.Text = data_row15.Item("scubnum") '  بطاقة تعريف رقم
                        TextBox3.Text = data_row15.Item("declaration") ' بيان جمركي
                        TextBox15.Text = data_row15.Item("bill46") '  شهادة حاسوبية رقم
                        TextBox43.Text = data_row15.Item("bill126") ' دفتر صحي رقم
                        TextBox44.Text = data_row15.Item("bill127") ' مزاولة مهنة رقم
                        Label111.Text = data_row15.Item("bill132") ' تأمين صحي رقم
                        ComboBox19.Text = data_row15.Item("bill7") ' الوحدة الإدارية

                        ' diskind "0", "1" or "2" selects the matching radio button. Button4's
                        ' caption follows close_lan, where "1" and "3" give Arabic text and "2"
                        ' English. Any other diskind leaves both unchanged, though bas30_1 still
                        ' stores it.
                        If data_row15.Item("diskind") = "0" Then
                            Me.RadioButton1.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالقيمة"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالقيمة"
                            End If
                        ElseIf data_row15.Item("diskind") = "1" Then
                            Me.RadioButton3.Checked = True
                            If close_lan = "1" Then
                                Button4.Text = "خصم بالضرب"
                            ElseIf close_lan = "2" Then
                                Button4.Text = "Discount rate"
                            ElseIf close_lan = "3" Then
                                Button4.Text = "خصم بالضرب"
                            End If
                        ElseIf data_row15.Item("diskind") = "2" Then
                            Me.RadioButton4.Checked = True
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

                        ' Setting ToolStripComboBox2 to the invoice's branch makes later @branch
                        ' parameters in this form use that branch. branch_A and branch_e keep
                        ' copies of bill40 and bill56.
                        ToolStripComboBox2.Text = data_row15.Item("bill40")
                        branch_A = data_row15.Item("bill40")
                        ToolStripComboBox4.Text = data_row15.Item("bill56")
                        branch_e = data_row15.Item("bill56")

                        ' bill41 is stored in Arabic and shown in English only when close_lan is
                        ' "2". A value that matches neither text leaves ComboBox14 unchanged.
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

                        ' The payment kind matches on either the Arabic payway or the English
                        ' bill17. For cash and credit, dao is set to "1" so that Lod_c4 skips its
                        ' reload once and sets dao back to "0".
                        If data_row15.Item("payway") = "نقدي" Or data_row15.Item("bill17") = "Cash" Then
                            dao = "1" ' عدم ضرب الاسناد مره ثانيه عند اختيار اي حقل في turn_set
                            Lod_c4()

                        ElseIf data_row15.Item("payway") = "آجل" Or data_row15.Item("bill17") = "Credit" Then
                            dao = "1" ' عدم ضرب الاسناد مره ثانيه عند اختيار اي حقل في turn_set

                            Lod_c4()
                        ElseIf data_row15.Item("payway") = "بطاقة" Or data_row15.Item("bill17") = "card" Then
                            Lod_c12()
                        End If

                        ComboBox4.Text = data_row15.Item("opp_aco")
                        ' DateTime.Parse throws on a stored date it cannot read. That ends the
                        ' load through the Catch with only part of the header filled, and the same
                        ' holds for bill4, bill37 and bill38 below.
                        DateTimePicker1.Value = DateTime.Parse(data_row15.Item("bdate"))

                        If close_lan = "1" Or close_lan = "3" Then
                            ' Several column pairs hold Arabic and English forms of the same
                            ' field, and the English column is read when close_lan is "2".
                            ComboBox6.Text = data_row15.Item("ppu2")
                        ElseIf close_lan = "2" Then
                            ComboBox6.Text = data_row15.Item("bill18")
                        End If

                        now_orderz = data_row15.Item("orderz")
                        ToolStripLabel3.Text = data_row15.Item("bname")
                        ToolStripLabel9.Text = data_row15.Item("bill93")
                        ComboBox7.Text = data_row15.Item("m_center")
                        ' An empty stored m_center falls back to m_sel.
                        If ComboBox7.Text = "" Then
                            ComboBox7.Text = m_sel
                        End If
                        ComboBox8.Text = data_row15.Item("m_discount")
                        ComboBox9.Text = data_row15.Item("m_tran")
                        ComboBox10.Text = data_row15.Item("amo4")
                        Label22.Text = data_row15.Item("bill1")

                        ' text_40 becomes 2 either way; only the source column differs. bas653 "1"
                        ' with bas738 other than empty or "1" reads ppu5, and every other
                        ' combination reads bill3. For example, bas653 "1" with bas738 "2" gives
                        ' ppu5.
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
                        ' dfd103 is 2 only while TextBox6 receives fdiscount, then becomes "1".
                        ' doo_103 is set to 2 before TextBox17 is filled and is not reset in this
                        ' method.
                        dfd103 = 2
                        TextBox6.Text = data_row15.Item("fdiscount")
                        dfd103 = "1"
                        TextBox8.Text = data_row15.Item("transport")
                        Label2.Text = data_row15.Item("ppu5")
                        doo_103 = 2
                        TextBox17.Text = data_row15.Item("price")
                        DateTimePicker2.Value = DateTime.Parse(data_row15.Item("bill4"))
                        TextBox4.Text = data_row15.Item("bill13")

                        ' mtgh4 keeps the stored bill43 value only when the table named from it
                        ' can be queried and has no rows. An empty bill43, a table with any row,
                        ' or a failed query such as one on a missing table all set mtgh4 to
                        ' bas249.
                        mtgh4 = data_row15.Item("bill43")
                        Dim gur1 As String
                        If mtgh4 = "" Then
                            mtgh4 = bas249
                        Else
                            ' The table name in the select is Modify_table applied three times in
                            ' a row to bill43. The same triple call builds the payment table name
                            ' from d_payment further down.
                            gur1 = Modify_table(mtgh4)
                            gur1 = Modify_table(gur1)
                            gur1 = Modify_table(gur1)
                            Try
                                strSQL47 = "select top 1 * from " & gur1 & " "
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

                        If close_lan = "1" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        ElseIf close_lan = "2" Then
                            ComboBox1.Text = data_row15.Item("bill17")
                        ElseIf close_lan = "3" Then
                            ComboBox1.Text = data_row15.Item("payway")
                        End If

                        Label41.Text = data_row15.Item("bill10")
                        Dim p As String
                        ' bill11 "1" shows Label41 and Label42 and reads the payment rows for this
                        ' invoice number whose price column equals "t". The last matching row
                        ' supplies acc11 and dt2.
                        If data_row15.Item("bill11") = "1" Then
                            p = "t"
                            Label41.Visible = True
                            Label41.BringToFront()
                            Label42.Visible = True
                            Label42.BringToFront()

                            paypay = Modify_table(d_payment)
                            paypay = Modify_table(paypay)
                            paypay = Modify_table(paypay)
                            strsql12 = "select * from " & paypay & " where bnumber ='" & now_number_bill & "' and price ='" & p & "'"
                            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
                            data_set12 = New DataSet
                            data_adapter12.Fill(data_set12)

                            kk12 = data_set12.Tables(0).Rows.Count - 1
                            ' depk becomes "2" when a payment row exists, "1" when none does, and
                            ' "0" when bill11 is "0". A bill16 other than "i18" or "i2" leaves
                            ' depk, acc11 and dt2 with their earlier values.
                            If data_row15.Item("bill16") = "i18" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    depk = "2"
                                    acc11 = data_row12.Item("amla")
                                    dt2 = data_row12.Item("dedate")
                                Else
                                    depk = "1"
                                    acc11 = ""
                                    dt2 = ""
                                End If
                            ElseIf data_row15.Item("bill16") = "i2" Then
                                If kk12 >= 0 Then
                                    data_row12 = data_set12.Tables(0).Rows(kk12)
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15.Item("bill10")
                                    depk = "2"
                                    acc11 = data_row12.Item("amla")
                                    dt2 = data_row12.Item("dedate")
                                Else
                                    Label99.Text = TextBox17.Text
                                    TextBox16.Text = data_row15.Item("bill10")
                                    depk = "1"
                                    acc11 = ""
                                    dt2 = ""
                                End If
                            End If
                        ElseIf data_row15.Item("bill11") = "0" Then
                            Label41.Visible = False
                            Label42.Visible = False
                            depk = "0"
                            acc11 = ""
                            dt2 = ""

                            Label99.Text = TextBox17.Text
                            TextBox16.Text = "0"
                        End If

                        Dim s2 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                        TextBox31.Text = data_row15.Item("bill58")
                        TextBox19.Text = data_row15.Item("bill59")
                        TextBox32.Text = data_row15.Item("bill60")

                        Label78.Text = data_row15.Item("bill61")
                        Label82.Text = data_row15.Item("bill62")
                        Label84.Text = data_row15.Item("bill63")

                        ' The same caption and visibility rules apply as for an empty invoice, but
                        ' the text boxes are filled from the stored columns.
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

                        DateTimePicker4.Value = DateTime.Parse(data_row15.Item("bill37"))
                        DateTimePicker3.Value = DateTime.Parse(data_row15.Item("bill38"))
                        TextBox11.Text = data_row15.Item("bill34")
                        TextBox12.Text = data_row15.Item("bill35")
                        TextBox13.Text = data_row15.Item("bill36")
                        TextBox14.Text = data_row15.Item("bill39")

                        TabControl1.SelectedTab = Me.TabItem1

                        If rsnscub = "1" Then
                            TabControl2.SelectedTab = Me.TabItem3
                        ElseIf rsnscub = "0" Then
                            TabControl2.SelectedTab = Me.TabItem4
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

                        ' An empty TextBox7 sets first_update to "0"; a filled one leaves the flag
                        ' as it was.
                        If TextBox7.Text = "" Then
                            first_update = "0"
                        End If

                        ' Rows.Add with a count adds that many rows to the grid, which was cleared
                        ' at the start, so it holds all lines plus 49 spare rows. Three lines give
                        ' kk15 = 2 and 52 rows added. dooo_103 is 2 only during this add.
                        dooo_103 = 2
                        DataGridView1.Rows.Add(kk15 + 50)
                        dooo_103 = 1
                        Coloring_rows_DataGridView(Me.DataGridView1)
                        AutoNumberDataGridRows(Me.DataGridView1)

                        ' The store lists of Column11 and Column18 are cleared and refilled from
                        ' stores1 on each load, so repeated loads do not duplicate names.
                        strSQL2 = "select * from stores1 order by sdef DESC"
                        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)

                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        Column11.Items.Clear()
                        Column18.Items.Clear()

                        For i = "0" To kk2 Step 1
                            data_row2 = data_set2.Tables(0).Rows(i)
                            Column11.Items.Add(data_row2.Item("sname"))
                            Column18.Items.Add(data_row2.Item("sname1"))
                        Next
                        ' DoEvents lets pending window messages, including any queued by the row
                        ' add and list refill, run before the fill loop starts.
                        Application.DoEvents()

                        ' Grid row i receives invoice line i. Because more grid rows were added
                        ' than there are lines, the index stays in range.
                        For i = "0" To kk15 Step 1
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

                            ' The unit choices come from the treetable1 record whose mnumber,
                            ' trem10 or trem11 equals the line's amo1; with several matches, the
                            ' last one wins. With no match, the cell gets no items and no value.
                            Dim cmb As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column4")

                            strsql11 = "select * from treetable1 where mnumber = @item or trem10 = @item or trem11 = @item "

                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@item", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                cmb.Dispose()
                                cmb.Items.Add(data_row11.Item("unite1"))
                                cmb.Items.Add(data_row11.Item("unite2"))
                                cmb.Items.Add(data_row11.Item("unite3"))
                                cmb.Value = data_row15.Item("unite")
                            End If

                            ' The same item lookup runs again to fill Column19 with trem25, trem28
                            ' and trem29 and select the stored bill27.
                            Dim cmb3 As DataGridViewComboBoxCell = DataGridView1.Rows(i).Cells("Column19")

                            strsql11 = "select * from treetable1 where mnumber = @item or trem10 = @item or trem11 = @item "

                            data_adapter11 = New SqlClient.SqlDataAdapter(strsql11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@item", data_row15.Item("amo1").ToString)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)

                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 >= 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                cmb3.Dispose()
                                cmb3.Items.Add(data_row11.Item("trem25"))
                                cmb3.Items.Add(data_row11.Item("trem28"))
                                cmb3.Items.Add(data_row11.Item("trem29"))
                                cmb3.Value = data_row15.Item("bill27")
                            End If

                            ' The price is formatted with the countn pattern and parsed back,
                            ' which rounds it to that pattern's decimals. For example, with a
                            ' pattern of "0.00", 7.126 becomes 7.13.
                            prii1 = Val(data_row15.Item("ppu"))
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(prii1.ToString(countn))
                            DataGridView1.Rows(i).Cells("Column60").Value = Val(data_row15.Item("bill114"))
                            DataGridView1.Rows(i).Cells("Column8").Value = Val(data_row15.Item("discount"))
                            DataGridView1.Rows(i).Cells("Column9").Value = data_row15.Item("sum3")
                            DataGridView1.Rows(i).Cells("Column10").Value = data_row15.Item("msum")
                            DataGridView1.Rows(i).Cells("Column44").Value = data_row15.Item("bill98")
                            DataGridView1.Rows(i).Cells("Column49").Value = data_row15.Item("bill99")

                            ' An empty or blank v_end shows the current date and time in Column17.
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

                            ' For these two ComboBox21 categories, Column29 and Column43 are
                            ' forced to 0 and Column55 to 5, whatever the stored sum4, bill55 and
                            ' bill100 are. ComboBox21 was set from the invoice's bill102 above.
                            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                                DataGridView1.Rows(i).Cells("Column29").Value = 0
                                DataGridView1.Rows(i).Cells("Column43").Value = 0
                                DataGridView1.Rows(i).Cells("Column55").Value = 5
                            Else
                                DataGridView1.Rows(i).Cells("Column29").Value = data_row15.Item("sum4")
                                DataGridView1.Rows(i).Cells("Column43").Value = data_row15.Item("bill55")
                                DataGridView1.Rows(i).Cells("Column55").Value = data_row15.Item("bill100")
                            End If

                            ' dg_doo is set to 2 before each of these defaulted cells. Empty
                            ' stored values get fixed defaults: 1 for Column62, 3 for Column68,
                            ' and 0 for Column69, Column63 and Column66.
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
                        ' After the loop, data_row15 is the last line again, so these labels come
                        ' from the same row as the header.
                        Label72.Text = data_row15.Item("bill142")
                        Label69.Text = data_row15.Item("bill143")
                    End If

                    ' EndEdit commits any open cell edit before the category handler and totals
                    ' run, on both the empty and the loaded path.
                    Me.DataGridView1.EndEdit()

                    ' A hidden TextBox6 is set to 0 whatever fdiscount was loaded.
                    If TextBox6.Visible = False Then
                        TextBox6.Text = 0
                    End If

                    ' ComboBox21_SelectedIndexChanged is called directly, so its logic runs for
                    ' the current category even when setting the text raised no index change.
                    ComboBox21_SelectedIndexChanged(sender, e)

                    Lap_datagridveiw1()

                    ' mjmek sums Column3 and Column14 over grid rows 0 to cr11, which are read
                    ' after Lap_datagridveiw1 has run. The sum goes to Label216 and cr12 to
                    ' Label48.
                    mjmek = "0"
                    For rowIndex As Integer = "0" To cr11 Step 1
                        mjmek = mjmek + Me.DataGridView1.Rows(rowIndex).Cells("Column3").Value + Me.DataGridView1.Rows(rowIndex).Cells("Column14").Value
                    Next
                    Label48.Text = cr12
                    Label216.Text = mjmek
                    ' These actions are enabled after either an empty or a loaded invoice; when
                    ' the table holds no invoices, the Else below leaves them to
                    ' ToolStripButton1_Click.
                    ToolStripMenuItem14.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripMenuItem24.Enabled = True

                    ToolStripButton14.Enabled = True
                    ToolStripButton13.Enabled = True
                    ToolStripSplitButton3.Enabled = True
                    ToolStripMenuItem26.Enabled = True

                Else
                    ' With no invoices at all, control passes to ToolStripButton1_Click with the
                    ' same sender and event arguments.
                    ToolStripButton1_Click(sender, e)
                End If

                ' ToolStripButton10 stays disabled after every load. dao is "1" while TextBox3 is
                ' selected and focused, so any handler that runs then sees it; afterwards dao and
                ' first are reset to "0".
                add_fa = "1"
                ToolStripButton10.Enabled = False 'غير مسموح بعمل فاتورة جديده
                dao = "1"
                TextBox3.Select()
                TextBox3.Focus()
                dao = "0"
                first = "0"
            End If

            ' This step runs even when dao was not "0" on entry, but not after the early exit or
            ' an exception. bas764 "0" calls qr02, and any other value calls qr01.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If

        Catch ex As Exception
            ' The exception message is shown with a fixed caption, and controls already filled
            ' keep their values.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4600")
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

End Class
