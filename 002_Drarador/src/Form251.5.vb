' Configures the sales-invoice form when Process5 raises Exited. It reads shared settings
' variables and one registry value, and uses them to choose which controls, toolstrip items and
' grid columns are shown, enabled or editable. The Arabic or English variant of each control is
' picked from close_lan. Along the way it makes sure the libraa21 log table can be queried, logs
' the opening, stops and opens Form62 when no stores are defined, and fills the combo boxes
' through the Lode_comb and related helpers. It then either starts a new invoice or loads the one
' whose number arrived in number. Form_Load103 is 1 only while this runs, and any exception ends
' the setup with a message box.
Imports System.Data.SqlClient
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.IO.Ports
Imports DesktopSerialIO.SerialDevice
Imports System.Management
Imports System.Drawing.Drawing2D
Imports Microsoft.Reporting.WinForms

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Private Sub Process5_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process5.Exited
        Try

            ' The Finally block at the end resets this to 0 whether setup completes, exits early
            ' for missing stores, or fails. The value is therefore 1 only while this handler is
            ' running.
            Me.Form_Load103 = 1
            ' Both toolstrips get renderers built from the same mnuColoring colour table, so they
            ' are drawn alike.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.Text = "فاتورة مبيعات " + comp_name
            ' GetSetting reads application "Drarador", section "ranom", key "flat55" from the VB
            ' settings registry area and returns "" when the key is missing.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            ' Anything other than "1", "2" or "3", including a missing key, is replaced by "1" and
            ' written back, so the next start reads a valid value. For example, a stored "7" saves
            ' 1, sets serch1 and serch_name1 to "1", and leads to RadioButton6 being checked
            ' below.
            If serch_name1 <> "1" And serch_name1 <> "2" And serch_name1 <> "3" Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
                serch_name1 = "1"
            End If

            If serch_name1 = "1" Then
                RadioButton6.Checked = 1
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = 1
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = 1
            End If


            ' An empty bas730 leaves the label with its built-in default caption.
            If bas730 <> "" Then
                ToolStripLabel7.Text = bas730
            Else
                ToolStripLabel7.Text = "المندوب"
            End If


            ' ucbs is read again later to choose the price list in ComboBox6 and to enable
            ' ToolStripButton12. Here, any value other than "1" hides the three labels.
            If ucbs = "1" Then
                Label28.Visible = 1
                Label29.Visible = 1
                Label12.Visible = 1
            Else
                Label28.Visible = 0
                Label29.Visible = 0
                Label12.Visible = 0
            End If

            ' Only "1" and "0" are handled. Any other value leaves these controls in their
            ' designer Enabled state.
            If rsunshow = "1" Then
                Button4.Enabled = 1
                DomainUpDown1.Enabled = 1
                ComboBox14.Enabled = 1
                ComboBox2.Enabled = 1
                ComboBox13.Enabled = 1
                DateTimePicker1.Enabled = 1
                DateTimePicker2.Enabled = 1
                ComboBox7.Enabled = 1
                ComboBox8.Enabled = 1
                ComboBox9.Enabled = 1
                ComboBox10.Enabled = 1
                ComboBox4.Enabled = 1
                ToolStripComboBox2.Enabled = 1
                ToolStripComboBox4.Enabled = 1
            ElseIf rsunshow = "0" Then
                Button4.Enabled = 0
                DomainUpDown1.Enabled = 0
                ComboBox14.Enabled = 0
                ComboBox2.Enabled = 0
                ComboBox13.Enabled = 0
                DateTimePicker1.Enabled = 0
                DateTimePicker2.Enabled = 0
                ComboBox7.Enabled = 0
                ComboBox8.Enabled = 0
                ComboBox9.Enabled = 0
                ComboBox10.Enabled = 0
                ComboBox4.Enabled = 0
                ToolStripComboBox2.Enabled = 0
                ToolStripComboBox4.Enabled = 0
            End If

            If rsnscub = "1" Then
                TabControl2.SelectedTab = TabItem3
            ElseIf rsnscub = "0" Then
                TabControl2.SelectedTab = TabItem4

            End If

            ' Lets pending window messages be processed before the database work that follows.
            Application.DoEvents()


            ' The query only checks that libraa21 can be read. Any failure calls
            ' Form1.insert_table231_25 with the table name before the log entry is written.
            ' data_set2 is replaced again when stores1 is read.
            Try
                strSQL2 = "select * from libraa21"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

            Catch ex As Exception
                Form1.insert_table231_25("libraa21")

            End Try




            ' The entry records the date as yyyy/MM/dd, the time twice (12-hour with AM/PM and
            ' 24-hour), and the user, PC name and IP address. For example, 14:05 is written as
            ' "02:05 PM" and "14:05".
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "فواتير المبيعات", "Sales invoices", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            ' number is consumed here. It is copied into now_number_bill and then cleared, so a
            ' later opening that does not set it again starts a new invoice ("0" path below).
            If number = "" Then
                number = "0"
            End If

            now_number_bill = number

            number = ""

            first = "1"

            ' kk2 is the index of the last store row, so an empty stores1 table gives -1.
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' With no stores, the form shows the message, closes itself, sets stor to "1", opens
            ' Form62 and returns. None of the combo loading or layout below runs.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                Dim x11 As New Form62
                Me.Close()
                stor = "1"
                x11.Show()
                Exit Sub

            End If

            ' The fill helpers run only after at least one store is known to exist.
            Lode_comb2()
            Application.DoEvents()


            ToolStripCombo2()
            Lode_comb19()
            Lode_comb9()
            Lod_c4()
            Lode_comb5()
            Lod_c12()

            ' When bas663 is "1", ComboBox1 offers only two payment choices in the current
            ' language. A credit value in selw, in either language, is replaced by the cash entry
            ' because credit is not in the list. A non-credit selw leaves ComboBox1.Text
            ' unassigned here. When bas663 is not "1", selw is shown as it is.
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

            ' bas246 is matched in either language, and ComboBox14 receives the same choice in the
            ' UI language. For example, bas246 = "Direct" with close_lan "1" sets the Arabic entry
            ' "مباشر". close_lan "3" takes the Arabic text like "1".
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

            ' Each Mony_acounts call is preceded by its own msg2 value: "1" with m_sel, "4" with
            ' m_sdis_s, "5" with m_tran_s, 3 with d_payment and 2 with selbox. Keep each
            ' assignment directly before its call when reordering.
            msg2 = "1"
            Call Mony_acounts(m_sel)
            msg2 = "4"
            Call Mony_acounts(m_sdis_s)
            msg2 = "5"
            Call Mony_acounts(m_tran_s)
            msg2 = 3
            Call Mony_acounts(d_payment)
            msg2 = 2
            Call Mony_acounts(selbox)


            Lode_comb3()
            Lode_comb()
            Lode_comb20()

            ' close_lan "3" shows the same toolstrip combo as "1". Any other value leaves both
            ' combos as designed.
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If

            ' bas30 picks the initial radio button. A later bas18 = "0" check can still force
            ' RadioButton3.
            If bas30 = "1" Then
                RadioButton3.Checked = 1

            ElseIf bas30 = "0" Then
                RadioButton4.Checked = 1
            ElseIf bas30 = 2 Then
                RadioButton1.Checked = 1

            End If

            If sdshow <> "1" And sdshow <> "2" Then

            End If

            redo = "0"
            ' "1" shows this group and "" or "0" hides it. Any other value leaves it untouched.
            ' Both branches set ComboBox21 to its first item, so ComboBox21 must already hold at
            ' least one item; otherwise the outer Catch ends the setup here.
            If bas653 = "1" Then
                Label32.Visible = 1
                Label25.Visible = 1
                TextBox41.Visible = 1
                Label106.Visible = 1
                Column43.Visible = 1
                Label94.Visible = True
                TextBox28.Visible = True
                TextBox28.Text = ""

                Label16.Visible = 1
                ComboBox21.Visible = 1
                ComboBox21.Text = ComboBox21.Items.Item(0)
                Label15.Visible = 1
                ComboBox15.Visible = 1
            ElseIf bas653 = "" Or bas653 = "0" Then
                Label32.Visible = 0
                Label25.Visible = 0
                TextBox41.Visible = 0
                Label106.Visible = 0
                Column43.Visible = 0
                Label94.Visible = False
                TextBox28.Visible = False
                TextBox28.Text = ""

                Label16.Visible = 0
                ComboBox21.Visible = 0
                ComboBox21.Text = ComboBox21.Items.Item(0)
                Label15.Visible = 0
                ComboBox15.Visible = 0
            End If


            ' TextBox41 is editable only for bas738 = "2". The same value later hides the discount
            ' columns and Column43, Column44 and Column49.
            If bas738 = "2" Then
                TextBox41.Enabled = 1
            Else
                TextBox41.Enabled = 0
            End If

            ' When shown, Column1 takes its width and header from bas50 and bas45.
            If bas62 = "0" Then
                Column1.Visible = 0
            ElseIf bas62 = "1" Then
                Column1.Visible = 1
                Column1.Width = bas50
                Column1.HeaderText = bas45
            End If

            ' The Arabic layout (close_lan "1") and the English layout ("2") use separate columns
            ' for the same settings: Column2/Column15, Column11/Column18, Column4/Column19 and
            ' Column6/Column20. Each branch hides the other language's column. close_lan "3"
            ' matches neither branch, so these columns and text boxes keep their designer state.
            If close_lan = "1" Then
                If snumshow = "0" Then
                    Column2.Visible = 0
                    Column15.Visible = 0
                ElseIf snumshow = "1" Then
                    Column2.Visible = 1
                    Column2.Width = bas43
                    ' Column30 shares the bas43 width with the serial column. Its visibility is
                    ' decided later by bas291.
                    Column30.Width = bas43
                    Column2.HeaderText = bas47
                    Column15.Visible = 0
                End If


                ComboBox2.Visible = 1
                ComboBox13.Visible = 0

                If bas19 = "0" Then
                    Column11.Visible = 0
                    Column18.Visible = 0
                ElseIf bas19 = "1" Then
                    Column11.Visible = 1
                    Column11.Width = bas57
                    Column18.Visible = 0
                End If

                If bas14 = "0" Then
                    Column4.Visible = 0
                    Column19.Visible = 0
                ElseIf bas14 = "1" Then
                    Column4.Visible = 1
                    Column4.Width = bas54
                    Column19.Visible = 0

                End If

                If bas17 = "0" Then
                    Column6.Visible = 0
                    Column5.Visible = 0
                    Column20.Visible = 0
                ElseIf bas17 = "1" Then
                    Column5.Visible = 1
                    ' Val turns the stored text into a number; text with no leading digits gives
                    ' 0. Column5 is used in both languages; only its partner column differs.
                    Column5.Width = Val(bas55)
                    Column6.Visible = 1
                    Column6.Width = Val(bas55)
                    Column20.Visible = 0

                End If
                TextBox2.Visible = 1

                TextBox20.Visible = 0
                ComboBox19.Visible = 1
                ComboBox20.Visible = 0
                ' The header is set from fiushow in both branches, so it is ready if the column is
                ' shown later.
                If snshow = "1" Then
                    Column60.Visible = 1
                    Column60.HeaderText = fiushow
                Else
                    Column60.Visible = 0
                    Column60.HeaderText = fiushow

                End If
            ElseIf close_lan = "2" Then

                If snumshow = "0" Then
                    Column2.Visible = 0
                    Column15.Visible = 0
                ElseIf snumshow = "1" Then
                    ' In the English layout, Column15 replaces Column2. Its header is not set
                    ' here, unlike Column2's in the Arabic branch.
                    Column15.Visible = 1
                    Column15.Width = bas43
                    Column30.Width = bas43
                    Column2.Visible = 0
                End If

                ComboBox2.Visible = 0
                ComboBox13.Visible = 1

                If bas19 = "0" Then
                    Column11.Visible = 0
                    Column18.Visible = 0
                ElseIf bas19 = "1" Then
                    Column11.Visible = 0
                    Column18.Width = bas57
                    Column18.Visible = 1

                End If

                If bas14 = "0" Then
                    Column4.Visible = 0
                    Column19.Visible = 0
                ElseIf bas14 = "1" Then
                    Column4.Visible = 0
                    Column19.Width = bas54
                    Column19.Visible = 1
                End If

                If bas17 = "0" Then
                    Column6.Visible = 0
                    Column5.Visible = 0
                    Column20.Visible = 0
                ElseIf bas17 = "1" Then
                    Column5.Visible = 1
                    Column5.Width = Val(bas55)
                    Column20.Visible = 1
                    Column20.Width = Val(bas55)
                    Column6.Visible = 0
                End If
                If snshow = "1" Then
                    Column60.Visible = 1

                    Column60.HeaderText = fiushow
                Else
                    Column60.Visible = 0
                    Column60.HeaderText = fiushow
                End If
                TextBox2.Visible = 0

                TextBox20.Visible = 1
                ComboBox19.Visible = 0
                ComboBox20.Visible = 1
            End If

            ' Each of these settings shows its column with a stored width and, for some, a stored
            ' header. Any value other than the two handled ones leaves the column as designed.
            If fidshow = "0" Then
                Column12.Visible = 0
            ElseIf fidshow = "1" Then
                Column12.Visible = 1
                Column12.Width = bas51
                Column12.HeaderText = bas59
            End If

            If sdis = "0" Then
                Column13.Visible = 0
            ElseIf sdis = "1" Then
                Column13.Visible = 1
                Column13.Width = bas52
                Column13.HeaderText = bas60
            End If

            ' An empty setting is treated like "0", hidden.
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

            ' These two columns can be hidden again further down when bas738 is "2".
            If bas190 = "" Or bas190 = "0" Then
                Column44.Visible = False
                Column49.Visible = False
            ElseIf bas190 = "1" Then
                Column44.Visible = True
                Column49.Visible = True
            End If

            '''' اعتبار الباركود مرجع عن طريق اليتم ستوك
            If bas142 = "" Or bas142 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
                Column61.Visible = False
                Column57.Visible = False

            ElseIf bas142 = "1" Then
                ' All four barcode-related columns share the single width bas145.
                Column22.Visible = True
                Column22.Width = bas145
                Column23.Visible = True
                Column23.Width = bas145
                Column61.Visible = True
                Column61.Width = bas145
                Column57.Visible = True
                Column57.Width = bas145
            End If
            ''' اعتبار الرمز مرجع عن طريق اليتم ستوك
            If bas141 = "" Or bas141 = "0" Then
                Column24.Visible = False
            ElseIf bas141 = "1" Then
                Column24.Visible = True
                Column24.Width = bas146
            End If


            If bas1 = "0" Then
                Column14.Visible = 0
            ElseIf bas1 = "1" Then
                Column14.Visible = 1
                Column14.Width = bas53
            End If

            If bas20 = "0" Then
                Column17.Visible = 0
            ElseIf bas20 = "1" Then
                Column17.Visible = 1
                Column17.Width = bas58
            End If

            If bas251 = "0" Then
                Column25.Visible = 0
            ElseIf bas251 = "1" Then
                Column25.Visible = 1
                Column25.Width = bas252
            End If


            If bas247 = "0" Then
                Column26.Visible = 0
            ElseIf bas247 = "1" Then
                Column26.Visible = 1
                Column26.Width = bas248
            End If

            ' bas21 shows at most one of Panel1 and Panel4: "1" shows Panel1, "2" shows Panel4,
            ' and "0" hides both.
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


            ' When aml is "1", the combo is chosen by language and the text box and labels are
            ' shown for either language.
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


            ' Index 1 is taken only when a second input language is installed; with one, the
            ' current language stays.
            If bas13 = "0" Then
                System.Windows.Forms.InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

            ElseIf bas13 = "1" And InputLanguage.InstalledInputLanguages.Count > 1 Then
                System.Windows.Forms.InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)

            End If

            ' The list is rebuilt on every run. With ucbs = "1" it has ten entries. Otherwise it
            ' has eight, leaving out the average-price and last-purchase entries.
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

                ' smony is compared as text for "0" and "1" and as a number from 2 upward. Each
                ' value selects the entry at the matching position in the ten-entry list.
                If smony = "0" Then

                    ComboBox6.Text = "مستهلك"
                ElseIf smony = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf smony = 2 Then
                    ComboBox6.Text = "تصدير"
                ElseIf smony = 3 Then
                    ComboBox6.Text = "موزع"
                ElseIf smony = 4 Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf smony = 5 Then
                    ComboBox6.Text = "جملة"
                ElseIf smony = 6 Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf smony = 7 Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf smony = 8 Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf smony = 9 Then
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
                ' In this shorter list, smony 7 or 8 matches no branch, so ComboBox6.Text is not
                ' assigned.
                If smony = "0" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf smony = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf smony = 2 Then
                    ComboBox6.Text = "تصدير"
                ElseIf smony = 3 Then
                    ComboBox6.Text = "موزع"
                ElseIf smony = 4 Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf smony = 5 Then
                    ComboBox6.Text = "جملة"
                ElseIf smony = 6 Then
                    ComboBox6.Text = "آخر بيع"

                ElseIf smony = 9 Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If
            End If

            Call lode_hd1hd2("فاتورة مبيعات")

            ' "0" means a new invoice, which is started through ToolStripButton1_Click. Otherwise
            ' the stored invoice is loaded. The branch comes from Invoice_Branch, which is then
            ' cleared, and Lode_comb is rerun after the branch is set. The account combos are
            ' filled from the values prepared by Mony_acounts. Finally, the number is placed in
            ' ToolStripTextBox1 and its Leave handler is called to load that invoice.
            If now_number_bill = "0" Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                If Invoice_Branch <> "" Then
                    ToolStripComboBox2.Text = Invoice_Branch
                End If

                Invoice_Branch = ""
                Call Lode_comb()
                ComboBox7.Text = m_sel
                ComboBox8.Text = m_sdis_s
                ComboBox9.Text = m_tran_s
                ComboBox15.Text = bas38
                ComboBox10.Text = selbox
                ToolStripTextBox1.Text = now_number_bill

                ToolStripTextBox1_Leave(sender, e)
            End If

            If ucbs = "1" Then
                ToolStripButton12.Enabled = True
            Else
                ToolStripButton12.Enabled = False

            End If

            ' The query is parameterized with snnb2 and snnb3 as strings and ordered by taa03.
            ' Rows are added to the split button's dropdown by their taa04 value.
            Try
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", CStr(snnb2))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", CStr(snnb3))
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                ' The loop does not run when no rows come back (kk16 = -1).
                For i As Integer = "0" To kk16
                    data_row16 = data_set16.Tables(0).Rows(i)
                    If i = "0" Then
                        r1_n1 = data_row16("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16("taa04")
                        ' Only adjacent repeats are skipped, and the rows are ordered by taa03
                        ' rather than taa04. For example, taa04 values A, A, B, A in row order add
                        ' A, B, A.
                        If r1_n1 <> r1_n2 Then
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1
                        End If
                    End If

                Next
            Catch ex As Exception
                ' A failure here shows its own message and lets the rest of the setup continue.
                MsgBox(ex.Message, vbExclamation, "DorroRio - A3044")

            End Try


            hoo1 = "1"

            ' For each of bas291 through bas308, "1" shows its column and any other value hides
            ' it.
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

            ' Column48 is hidden unless bas309 is "1". In that case its current visibility is
            ' kept.
            If bas309 = "1" Then
            Else
                Column48.Visible = False
            End If

            ' bas738 = "2" overrides earlier choices. It hides the discount column, Button4 and
            ' the columns shown earlier by bas653 and bas190. Otherwise bas18 controls Column8,
            ' Column9 and Button4. bas18 = "0" also resets Button4's caption and checks
            ' RadioButton3, overriding the bas30 choice made earlier.
            If bas738 = "2" Then
                TextBox40.Enabled = 1
                Column9.Visible = 0
                Button4.Visible = 0
                Label52.Visible = 0
                Column43.Visible = 0
                Column44.Visible = 0
                Column49.Visible = 0
            Else
                TextBox40.Enabled = 0
                If bas18 = "0" Then
                    Column8.Visible = 0
                    Column9.Visible = 0
                    Button4.Visible = 0
                    Button4.Text = "خصم بالضرب"
                    RadioButton3.Checked = True


                    Label52.Visible = 0
                ElseIf bas18 = "1" Then
                    Column8.Visible = 1
                    Column8.Width = bas56
                    Column9.Visible = 1
                    Button4.Visible = 1

                    Label52.Visible = 1
                End If
            End If
            ' bas729 = "1" makes the price and discount columns editable in the grid. Any other
            ' value makes them read-only.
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

            ' Both branches copy bas751 and bas753 into Label108 and ComboBox22. TextBox46
            ' receives bas752 only when the group is shown, and 1 otherwise.
            If bas750 = "1" Then
                Label108.Text = bas751
                TextBox46.Text = bas752
                ComboBox22.Text = bas753
                Label108.Visible = 1
                Label33.Visible = 1
                TextBox46.Visible = 1
                Label23.Visible = 1
                Label105.Visible = 1
                Label61.Visible = 1
                Label47.Visible = 1
                Label34.Visible = 1
                Label109.Visible = 1
                ComboBox22.Visible = 1
            Else
                Label108.Text = bas751
                TextBox46.Text = 1
                ComboBox22.Text = bas753


                Label108.Visible = 0
                Label33.Visible = 0
                TextBox46.Visible = 0
                Label23.Visible = 0
                Label105.Visible = 0
                Label61.Visible = 0
                Label47.Visible = 0
                Label34.Visible = 0
                Label109.Visible = 0
                ComboBox22.Visible = 0
            End If


            ' bas764 = "0" runs qr02. Every other value, including "", runs qr01.
            If bas764 = "0" Then
                qr02()

            Else
                qr01()

            End If

            Application.DoEvents()

        Catch ex As Exception
            ' Any exception raised before this point skips every remaining step and is reported
            ' with this code.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4176")
        Finally
            ' Runs on every exit path, including the early Exit Sub when no stores exist.
            Me.Form_Load103 = 0
        End Try


    End Sub

End Class
