Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Printing
Imports System.Management
Imports System.Drawing.Text
Imports com.google.zxing
Imports com.google.zxing.common
Imports com.google.zxing.client.j2se
Imports System.Math
Imports System.ComponentModel
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form_Load103 is 1 for the whole run of this handler and is set back to 0 in Finally, so the
    ''' flag drops both after a normal finish and after the early Exit Sub or a caught exception.
    ''' </summary>
    Private Sub Process5_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process5.Exited
        Try
            Form_Load103 = 1

            ' Both tool strips get a new ToolStripProfessionalRenderer built from the same
            ' mnuColoring color table.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.Text = "فاتورة مبيعات " & comp_name


            ' Any stored value other than 1, 2 or 3 is overwritten with "1" for later openings. On
            ' this run the same "1" is used, so RadioButton6 is checked.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            If serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3" Then
            Else
                SaveSetting("Drarador", "ranom", "flat55", "1")
                serch1 = "1"
                serch_name1 = "1"
            End If

            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If

            ' An empty bas730 falls back to the fixed Arabic caption for the sales-representative
            ' label.
            If bas730 <> "" Then
                ToolStripLabel7.Text = bas730
            Else
                ToolStripLabel7.Text = "المندوب"
            End If

            ' The three labels follow ucbs, which also decides the price-level list and
            ' ToolStripButton12 further down.
            If ucbs = "1" Then

                Label28.Visible = True
                Label29.Visible = True
                Label12.Visible = True

            Else
                Label28.Visible = False
                Label29.Visible = False
                Label12.Visible = False

            End If

            ' Only "1" and "0" are handled. Any other rsunshow value leaves every one of these
            ' controls in its designer Enabled state.
            If rsunshow = "1" Then
                Button4.Enabled = True
                DomainUpDown1.Enabled = True
                ComboBox14.Enabled = True
                ComboBox2.Enabled = True
                ComboBox13.Enabled = True
                DateTimePicker1.Enabled = True
                DateTimePicker2.Enabled = True
                ComboBox7.Enabled = True
                ComboBox8.Enabled = True
                ComboBox9.Enabled = True
                ComboBox10.Enabled = True
                ComboBox4.Enabled = True
                ToolStripComboBox2.Enabled = True
                ToolStripComboBox4.Enabled = True


            ElseIf rsunshow = "0" Then
                Button4.Enabled = False
                DomainUpDown1.Enabled = False
                ComboBox14.Enabled = False
                ComboBox2.Enabled = False
                ComboBox13.Enabled = False
                DateTimePicker1.Enabled = False
                DateTimePicker2.Enabled = False
                ComboBox7.Enabled = False
                ComboBox8.Enabled = False
                ComboBox9.Enabled = False
                ComboBox10.Enabled = False
                ComboBox4.Enabled = False
                ToolStripComboBox2.Enabled = False
                ToolStripComboBox4.Enabled = False
            End If
            ' The selected tab changes only when rsnscub is "1" or "0".
            If rsnscub = "1" Then
                TabControl2.SelectedTab = TabItem3
            ElseIf rsnscub = "0" Then
                TabControl2.SelectedTab = TabItem4
            End If
            ' DoEvents handles waiting window messages, so the form can repaint before the
            ' database work that follows.
            Application.DoEvents()
            ' The select only checks that libraa21 can be read. Its row count is not used
            ' afterwards. If it fails, the table name goes to Form1.insert_table231_25 before the
            ' audit row below is written to that table.
            Try
                strSQL2 = "select * from libraa21"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
            Catch ex As Exception
                Form1.insert_table231_25("libraa21")

            End Try
            ' Writes one "open" event for the Arabic and English sales-invoice screen, with date,
            ' 12-hour and 24-hour time, user, machine name and IP address, and blanks for the
            ' unused fields.
            Insert_record_user("libraa21", "1", Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "فواتير المبيعات", "Sales invoices", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' number is a shared global that carries the invoice to open. Empty means "new
            ' invoice". For example, "" becomes 0 and "57" becomes 57. A non-numeric value makes
            ' CInt throw, and the outer Catch then ends the whole setup.
            If number = "" Then
                number = "0"
            End If
            now_number_bill = CInt(number)
            ' The global is cleared once it is read, so a later opening of the form does not
            ' reopen the same invoice.
            number = ""
            first = "1"
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the row count minus one, so -1 means stores1 is empty. The form closes
            ' itself, sets stor to "1" and shows Form62 in its place. Exit Sub skips the rest of
            ' the setup, but Finally still runs.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim frm As New Form62
                Me.Close()
                stor = "1"
                frm.Show()
                Exit Sub
            End If
            Lode_comb2()
            Application.DoEvents()
            ToolStripCombo2()
            Lode_comb19()
            Lode_comb9()
            Lod_c4()
            Lode_comb5()
            Lod_c12()
            ' With bas663 = "1", the payment combo is rebuilt as cash/card in the interface
            ' language. If the default method selw is credit in either language, cash is put in
            ' its place. Otherwise selw is used as it stands.
            If bas663 = "1" Then
                ComboBox1.Items.Clear()
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Items.Add("نقدي")
                    ComboBox1.Items.Add("بطاقة")
                ElseIf close_lan = "2" Then
                    ComboBox1.Items.Add("Cash")
                    ComboBox1.Items.Add("card")
                End If
                If selw = "آجل" Or selw = "Credit" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = "نقدي"
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = "Cash"
                    End If
                End If
            Else
                ComboBox1.Text = selw
            End If
            ' The default invoice type in bas246 may be stored in either language. It is shown in
            ' the current language: Arabic for close_lan 1 or 3, English for 2.
            If bas246 = "أمر تسليم" Or bas246 = "Order Delivery" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox14.Text = "أمر تسليم"
                ElseIf close_lan = "2" Then
                    ComboBox14.Text = "Order Delivery"
                End If
            ElseIf bas246 = "مباشر" Or bas246 = "Direct" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox14.Text = "مباشر"
                ElseIf close_lan = "2" Then
                    ComboBox14.Text = "Direct"
                End If
            End If
            ' msg2 is set to its own code just before each Mony_acounts call, so every account
            ' passed is paired with a code: 1 for m_sel, 4 for m_sdis_s, 5 for m_tran_s, 3 for
            ' d_payment, 2 for selbox. Keep each pair together if the order changes.
            msg2 = "1"

            Mony_acounts(m_sel)
            msg2 = "4"

            Mony_acounts(m_sdis_s)
            msg2 = "5"
            Mony_acounts(m_tran_s)
            msg2 = "3"
            Mony_acounts(d_payment)
            msg2 = "2"
            Mony_acounts(selbox)
            Lode_comb3()
            Lode_comb()
            Lode_comb20()
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If


            ' bas18 = "0" below checks RadioButton3 again, so the choice made here can be
            ' overridden.
            If bas30 = "1" Then
                RadioButton3.Checked = True
            ElseIf bas30 = "0" Then
                RadioButton4.Checked = True
            ElseIf bas30 = "2" Then
                RadioButton1.Checked = True

            End If

            ' Values "1" and "2" show exactly the same controls. Any value outside 1 to 3 changes
            ' nothing.
            If sdshow = "1" Then
                Button16.Visible = True
                TextBox6.Visible = True
                TextBox17.Visible = True
                Label120.Visible = True
                TextBox18.Visible = True
                Label107.Visible = True
                Button11.Visible = True


            ElseIf sdshow = "2" Then
                Button16.Visible = True
                TextBox6.Visible = True
                TextBox17.Visible = True
                Label120.Visible = True
                TextBox18.Visible = True
                Label107.Visible = True
                Button11.Visible = True

            ElseIf sdshow = "3" Then
                Label120.Visible = False
                TextBox18.Visible = False
                Label107.Visible = False

                Button16.Visible = False
                TextBox6.Visible = False
                TextBox17.Visible = False
                Label46.Visible = False
                Button11.Visible = False

            End If

            redo = "0"
            ' Both branches set ComboBox21 to its first item, so ComboBox21 must already contain
            ' an item. If it is empty, Items(0) throws and the outer Catch stops the rest of the
            ' setup.
            If bas653 = "1" Then
                Label32.Visible = True
                Label25.Visible = True
                TextBox41.Visible = True
                Label106.Visible = True
                Column43.Visible = True
                Label94.Visible = True
                TextBox28.Visible = True
                TextBox28.Text = ""
                Label16.Visible = True
                ComboBox21.Visible = True
                ComboBox21.Text = ComboBox21.Items(0)
                Label15.Visible = True
                ComboBox15.Visible = True
            ElseIf bas653 = "" Or bas653 = "0" Then
                Label32.Visible = False
                Label25.Visible = False
                TextBox41.Visible = False
                Label106.Visible = False
                Column43.Visible = False
                Label94.Visible = False
                TextBox28.Visible = False
                TextBox28.Text = ""
                Label16.Visible = False
                ComboBox21.Visible = False
                ComboBox21.Text = ComboBox21.Items(0)
                Label15.Visible = False
                ComboBox15.Visible = False
            End If

            If bas738 = "2" Then
                TextBox41.Enabled = True
            Else
                TextBox41.Enabled = False
            End If


            ' Column widths come straight from the global settings, where the string is converted
            ' to a number when it is assigned. Only bas55 goes through Val.
            If bas62 = "0" Then
                Column1.Visible = False
            ElseIf bas62 = "1" Then
                Column1.Visible = True
                Column1.Width = bas50
                Column1.HeaderText = bas45
            End If
            ' Each language has its own set of columns: Column2/Column15, Column11/Column18,
            ' Column4/Column19 and Column6/Column20. Each branch shows the column for its language
            ' and hides the other. close_lan "3" takes neither branch, so these columns and combos
            ' keep their designer state.
            If close_lan = "1" Then
                If snumshow = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf snumshow = "1" Then
                    Column2.Visible = True
                    Column2.Width = bas43
                    Column30.Width = bas43
                    Column2.HeaderText = bas47
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True
                ComboBox13.Visible = False
                If bas19 = "0" Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas19 = "1" Then
                    Column11.Visible = True
                    Column11.Width = bas57
                    Column18.Visible = False
                End If
                If bas14 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas14 = "1" Then
                    Column4.Visible = True
                    Column4.Width = bas54
                    Column19.Visible = False
                End If
                If bas17 = "0" Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas17 = "1" Then
                    Column5.Visible = True
                    Column5.Width = Val(bas55)
                    Column6.Visible = True
                    Column6.Width = Val(bas55)
                    Column20.Visible = False

                End If
                TextBox2.Visible = True
                TextBox20.Visible = False
                ComboBox19.Visible = True
                ComboBox20.Visible = False
                If snshow = "1" Then
                    Column60.Visible = True

                    Column60.HeaderText = fiushow
                Else
                    Column60.Visible = False
                    Column60.HeaderText = fiushow
                End If

            ElseIf close_lan = "2" Then
                If snumshow = "0" Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf snumshow = "1" Then
                    Column15.Visible = True
                    Column15.Width = bas43
                    Column30.Width = bas43
                    Column2.Visible = False
                End If
                ComboBox2.Visible = False
                ComboBox13.Visible = True
                If bas19 = "0" Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas19 = "1" Then
                    Column11.Visible = False
                    Column18.Width = bas57
                    Column18.Visible = True
                End If
                If bas14 = "0" Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas14 = "1" Then
                    Column4.Visible = False
                    Column19.Width = bas54
                    Column19.Visible = True
                End If
                If bas17 = "0" Then
                    Column6.Visible = False
                    Column5.Visible = False
                    Column20.Visible = False
                ElseIf bas17 = "1" Then
                    Column5.Visible = True
                    Column5.Width = Val(bas55)
                    Column20.Visible = True
                    Column20.Width = Val(bas55)
                    Column6.Visible = False
                End If
                If snshow = "1" Then
                    Column60.Visible = True
                    Column60.HeaderText = fiushow
                Else
                    Column60.Visible = False
                    Column60.HeaderText = fiushow
                End If

                TextBox2.Visible = False
                TextBox20.Visible = True
                ComboBox19.Visible = False
                ComboBox20.Visible = True


            End If
            If fidshow = "0" Then
                Column12.Visible = False
            ElseIf fidshow = "1" Then
                Column12.Visible = True
                Column12.Width = bas51
                Column12.HeaderText = bas59
            End If
            If sdis = "0" Then
                Column13.Visible = False
            ElseIf sdis = "1" Then
                Column13.Visible = True
                Column13.Width = bas52
                Column13.HeaderText = bas60
            End If
            ' For these optional columns an empty setting counts the same as "0", so the column is
            ' hidden.
            If bas140 = "" Or bas140 = "0" Then
                Column21.Visible = False

            ElseIf bas140 = "1" Then
                Column21.Visible = True
                Column21.Width = bas144
                Column21.HeaderText = bas143
            End If
            If bas166 = "" Or bas166 = "0" Then
                Column56.Visible = False
            ElseIf bas166 = "1" Then
                Column56.Visible = True
                Column56.Width = bas174
                Column56.HeaderText = bas180
            End If
            If bas190 = "" Or bas190 = "0" Then
                Column44.Visible = False
                Column49.Visible = False
            ElseIf bas190 = "1" Then
                Column44.Visible = True
                Column49.Visible = True
            End If
            If bas142 = "" Or bas142 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
                Column61.Visible = False
                Column57.Visible = False
            ElseIf bas142 = "1" Then
                Column22.Visible = True
                Column22.Width = bas145
                Column23.Visible = True
                Column23.Width = bas145
                Column61.Visible = True
                Column61.Width = bas145
                Column57.Visible = True
                Column57.Width = bas145
            End If
            If bas141 = "" Or bas141 = "0" Then
                Column24.Visible = False
            ElseIf bas141 = "1" Then
                Column24.Visible = True
                Column24.Width = bas146
            End If
            If bas1 = "0" Then
                Column14.Visible = False
            ElseIf bas1 = "1" Then
                Column14.Visible = True
                Column14.Width = bas53
            End If

            If bas20 = "0" Then
                Column17.Visible = False
            ElseIf bas20 = "1" Then
                Column17.Visible = True
                Column17.Width = bas58
            End If

            If bas251 = "0" Then
                Column25.Visible = False
            ElseIf bas251 = "1" Then
                Column25.Visible = True
                Column25.Width = bas252
            End If
            If bas247 = "0" Then
                Column26.Visible = False
            ElseIf bas247 = "1" Then
                Column26.Visible = True
                Column26.Width = bas248
            End If
            ' bas21 picks at most one of the two panels: "0" hides both, "1" shows Panel1, "2"
            ' shows Panel4.
            If bas21 = "0" Then
                Panel1.Visible = False
                Panel4.Visible = False
            ElseIf bas21 = "1" Then
                Panel1.Visible = True
                Panel4.Visible = False
            ElseIf bas21 = "2" Then

                Panel1.Visible = False
                Panel4.Visible = True

            End If
            If bas567 = "0" Then
                Column28.Visible = False
            ElseIf bas567 = "1" Then
                Column28.Visible = True
                Column28.Width = bas568
            End If


            ' The two combos are language twins. Only one is shown, and its label and text box
            ' appear with it.
            If aml = "0" Then
                ComboBox3.Visible = False
                ComboBox11.Visible = False
                TextBox1.Visible = False
                Label3.Visible = False
                Label9.Visible = False

            ElseIf aml = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Visible = True
                    ComboBox11.Visible = False
                ElseIf close_lan = "2" Then
                    ComboBox3.Visible = False
                    ComboBox11.Visible = True
                End If

                TextBox1.Visible = True
                Label3.Visible = True
                Label9.Visible = True
            End If

            If bas13 = "0" Then
                ' InstalledInputLanguages is indexed by installation order. Index 1 is taken only
                ' when a second input language is installed; with one, the current language stays.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

            ElseIf bas13 = "1" And InputLanguage.InstalledInputLanguages.Count > 1 Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)

            End If
            ' The price-level list is rebuilt on every run, and smony picks the default by index.
            ' With ucbs = "1" there are ten entries, and smony "7" and "8" pick the average-price
            ' and last-purchase entries.
            ComboBox6.Items.Clear()

            If ucbs = "1" Then
                ComboBox6.Items.Add("مستهلك")
                ComboBox6.Items.Add("مفرق")
                ComboBox6.Items.Add("تصدير")
                ComboBox6.Items.Add("موزع")
                ComboBox6.Items.Add("1/2جملة")
                ComboBox6.Items.Add("جملة")
                ComboBox6.Items.Add("آخر بيع")
                ComboBox6.Items.Add("السعر الوسطي")
                ComboBox6.Items.Add("آخر شراء")
                ComboBox6.Items.Add("سعرآخر بيع للزبون")
                If smony = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf smony = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf smony = "2" Then
                    ComboBox6.Text = "تصدير"
                ElseIf smony = "3" Then
                    ComboBox6.Text = "موزع"
                ElseIf smony = "4" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf smony = "5" Then
                    ComboBox6.Text = "جملة"
                ElseIf smony = "6" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf smony = "7" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf smony = "8" Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf smony = "9" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"

                End If
            Else
                ComboBox6.Items.Add("مستهلك")
                ComboBox6.Items.Add("مفرق")
                ComboBox6.Items.Add("تصدير")
                ComboBox6.Items.Add("موزع")
                ComboBox6.Items.Add("1/2جملة")
                ComboBox6.Items.Add("جملة")
                ComboBox6.Items.Add("آخر بيع")
                ComboBox6.Items.Add("سعرآخر بيع للزبون")
                If smony = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf smony = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf smony = "2" Then
                    ComboBox6.Text = "تصدير"
                ElseIf smony = "3" Then
                    ComboBox6.Text = "موزع"
                ElseIf smony = "4" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf smony = "5" Then
                    ComboBox6.Text = "جملة"
                ElseIf smony = "6" Then
                    ComboBox6.Text = "آخر بيع"

                ElseIf smony = "9" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"

                End If
            End If
            ' The layout is loaded for the fixed sales-invoice type name.
            lode_hd1hd2("فاتورة مبيعات")

            ' A bill number of 0 runs the same code as ToolStripButton1's click, passing on this
            ' handler's sender and arguments. A positive number opens that invoice. A negative
            ' number matches neither branch.
            If now_number_bill = "0" Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                ' Invoice_Branch is a one-shot global. When set, it picks the branch, and it is
                ' cleared so later openings start from the default.
                If Invoice_Branch <> "" Then
                    ToolStripComboBox2.Text = Invoice_Branch
                End If
                Invoice_Branch = ""
                ' The combos are reloaded after the branch is chosen, and only then are the
                ' default accounts written into them.
                Lode_comb()
                ComboBox7.Text = m_sel
                ComboBox8.Text = m_sdis_s
                ComboBox9.Text = m_tran_s
                ComboBox15.Text = bas38
                ComboBox10.Text = selbox
                ToolStripTextBox1.Text = now_number_bill

                ' Calling the Leave handler by hand runs the same code as when the user types the
                ' number and leaves the box.
                ToolStripTextBox1_Leave(sender, e)
            End If
            If ucbs = "1" Then
                ToolStripButton12.Enabled = True
            Else
                ToolStripButton12.Enabled = False
            End If

            Try
                ' The If(x, "") operator turns a Nothing value into an empty string, so each
                ' SqlClient parameter always has a value. A Nothing value would make the command
                ' fail.
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1

                ' Rows come sorted by taa03, and a taa04 name is added only when it differs from
                ' the row just before. For example, A, A, B, A gives the items A, B, A. No rows
                ' gives kk16 = -1, and the loop does not run.
                For I% = "0" To kk16
                    data_row16 = data_set16.Tables(0).Rows(I%)
                    If I% = "0" Then
                        r1_n1 = data_row16("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16("taa04")


                        If r1_n1 <> r1_n2 Then
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If

                    End If
                Next
            Catch ex As Exception
                ' Errors in this lookup are only shown under their own code. The rest of the setup
                ' goes on, unlike with the outer handler.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3044")
            End Try


            hoo1 = "1"


            ' Each of these flags gives one optional grid column: "1" shows it, and any other
            ' value hides it.
            If bas291 = "1" Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas292 = "1" Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas293 = "1" Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas294 = "1" Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If
            If bas295 = "1" Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas296 = "1" Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas297 = "1" Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas298 = "1" Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If
            If bas299 = "1" Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas300 = "1" Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            If bas301 = "1" Then
                Column38.Visible = True
            Else
                Column38.Visible = False
            End If
            If bas302 = "1" Then
                Column39.Visible = True
            Else
                Column39.Visible = False
            End If
            If bas303 = "1" Then
                Column40.Visible = True
            Else
                Column40.Visible = False
            End If
            If bas304 = "1" Then
                Column41.Visible = True
            Else
                Column41.Visible = False
            End If
            ' DoEvents here lets the form repaint while the column settings are still being
            ' applied.
            Application.DoEvents()
            If bas305 = "1" Then
                Column42.Visible = True
            Else
                Column42.Visible = False
            End If
            If bas306 = "1" Then
                Column45.Visible = True
            Else
                Column45.Visible = False
            End If
            If bas307 = "1" Then
                Column46.Visible = True
            Else
                Column46.Visible = False
            End If
            If bas308 = "1" Then
                Column47.Visible = True
            Else
                Column47.Visible = False
            End If
            ' Column48 is only ever hidden here. With bas309 = "1" it keeps its designer
            ' visibility.
            If bas309 <> "1" Then
                Column48.Visible = False
            End If

            ' bas738 = "2" takes precedence over bas18: the discount button and its columns are
            ' hidden whatever bas18 is, and TextBox40 is enabled.
            If bas738 = "2" Then
                TextBox40.Enabled = True
                Column9.Visible = False
                Button4.Visible = False
                Label52.Visible = False
                Column43.Visible = False
                Column44.Visible = False
                Column49.Visible = False
            Else
                TextBox40.Enabled = False
                If bas18 = "0" Then
                    Column8.Visible = False
                    Column9.Visible = False
                    Button4.Visible = False
                    Button4.Text = "خصم بالضرب"
                    RadioButton3.Checked = True
                    Label52.Visible = False
                ElseIf bas18 = "1" Then
                    Column8.Visible = True
                    Column8.Width = bas56
                    Column9.Visible = True
                    Button4.Visible = True
                    Label52.Visible = True
                End If
            End If

            ' bas729 controls whether the user can type directly into these grid columns.
            If bas729 = "1" Then
                Column7.ReadOnly = False
                Column8.ReadOnly = False
                Column9.ReadOnly = False
                Column10.ReadOnly = False
                Column44.ReadOnly = False
                Column49.ReadOnly = False
            Else
                Column7.ReadOnly = True
                Column8.ReadOnly = True
                Column9.ReadOnly = True
                Column10.ReadOnly = True
                Column44.ReadOnly = True
                Column49.ReadOnly = True
            End If

            ' The caption and the combo text are filled in either way. Only bas750 decides whether
            ' the group is visible.
            If bas750 = "1" Then
                Label108.Text = bas751
                TextBox46.Text = bas752
                ComboBox22.Text = bas753

                Label108.Visible = True
                Label33.Visible = True
                TextBox46.Visible = True
                Label23.Visible = True
                Label105.Visible = True
                Label61.Visible = True
                Label47.Visible = True
                Label34.Visible = True
                Label109.Visible = True
                ComboBox22.Visible = True
            Else
                Label108.Text = bas751
                ' When the group is hidden, the text box is reset to 1 rather than given the
                ' stored bas752.
                TextBox46.Text = 1
                ComboBox22.Text = bas753
                Label108.Visible = False
                Label33.Visible = False
                TextBox46.Visible = False
                Label23.Visible = False
                Label105.Visible = False
                Label61.Visible = False
                Label47.Visible = False
                Label34.Visible = False
                Label109.Visible = False
                ComboBox22.Visible = False
            End If

            ' bas764 = "0" runs qr02, and any other value, empty included, runs qr01.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            Application.DoEvents()
            ' The extra columns and labels are shown only when tarkhname equals one of two fixed
            ' account names. For every other user they are hidden.
            If tarkhname = "سامر خليل" Or tarkhname = "Master" Then
                Column62.Visible = True
                Column68.Visible = True
                Column69.Visible = True
                Column63.Visible = True
                Column64.Visible = True
                Column65.Visible = True
                Column66.Visible = True
                Column67.Visible = True
                Label72.Visible = True
                Label69.Visible = True
            Else
                Column62.Visible = False
                Column68.Visible = False
                Column69.Visible = False
                Column63.Visible = False
                Column64.Visible = False
                Column65.Visible = False
                Column66.Visible = False
                Column67.Visible = False
                Label72.Visible = False
                Label69.Visible = False

            End If


        Catch ex As Exception
            ' Any error before this point stops the rest of the setup and is shown under this
            ' code. The Finally block then clears Form_Load103.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4176")

        Finally
            Form_Load103 = 0
        End Try
    End Sub
End Class
