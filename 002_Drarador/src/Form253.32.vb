' Handles the Exited event of Process2 by checking the sales invoice in DataGridView1 and the
' controls around it, then saving it as a new invoice when add_fa is "0" or updating an existing
' one when add_fa is "1". The checks form a chain of early exits: each failed check shows a
' message, sometimes raises a list or panel for the user, and returns before anything is written.
' Many checks read shared flags such as bas25, bas26, bas29, bas31, bas417, tajahl and close_lan.
' Several helpers are followed at once by reads of shared variables (amok, amok1, depdt, cepdt,
' Tdatet), so those variables must not be changed between the call and the read. Grid rows are
' walked from 0 to cr11 after Lap_datagridveiw1 has run, and the progress bar is reset to zero on
' every exit.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The sender and e arguments are passed unchanged to the toolbar click handlers that are
    ''' called after a save or update, so those handlers run with the arguments of this event rather
    ''' than their own.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try
 
            ' When demo1 is "1", c_dem is called with the table name bill2 and tajw is then
            ' tested. A tajw of "d" abandons the save before any check on the invoice runs.
            If demo1 = "1" Then
                c_dem("bill2")

                If tajw = "d" Then
                    ' GroupBox23 is shown on top, and two toolbar buttons and two menu items are
                    ' disabled so no further save can be started from this form. Nothing is
                    ' written on this path.
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    Me.ToolStripButton2.Enabled = False
                    Me.ToolStripButton3.Enabled = False
                    Me.ToolStripMenuItem14.Enabled = False
                    Me.ToolStripMenuItem22.Enabled = False
                    Return
                End If

            End If
           
            ' A TextBox8 that is blank after trimming is stored as "0" before the save. Any other
            ' text stays exactly as typed.
            If TextBox8.Text.Trim = "" Then TextBox8.Text = "0"
            ' EndEdit commits the cell being edited, so the quantity and price checks below read
            ' the value the user just typed and not the value from before the edit.
            DataGridView1.EndEdit()
            Lap_datagridveiw1()

            ' Each row's quantity in Column3 must be above zero. Val turns "2.5" into 2.5 and
            ' blank or non-numeric text into 0, so a blank quantity also blocks the save, and the
            ' message names the item from Column2 and Column1. When cr11 is -1 the loop body never
            ' runs.
            For h As Integer = "0" To cr11
                If CDec(Val(DataGridView1.Rows(h).Cells("Column3").Value)) <= 0 Then
                    MsgBox(" لايمكن حفظ الفاتورة بسبب كمية المادة " & DataGridView1.Rows(h).Cells("Column2").Value & " " & DataGridView1.Rows(h).Cells("Column1").Value, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            Next

            ' With cr11 below zero there is no row to save, so the handler stops here without a
            ' message.
            If cr11 < 0 Then
                Exit Sub
            End If


            ' A cost centre typed in ComboBox19 is looked up in mklfa by mklfa2 with mklfa8 equal
            ' to 0. Any match stops the save, because the message says a transaction cannot be
            ' linked to a main cost centre. Mklfa is called only when nothing matches.
            If ComboBox19.Text.Trim <> "" Then
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                ' kk2 is the index of the last returned row, so -1 means no row was found and 0 or
                ' more means at least one was.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                Call Mklfa()
            End If

            ' bas255 decides where the cost centre goes: "1" puts it on d_mklfa only, "2" on
            ' C_mklfa only, and "3" on both. Any other value leaves both variables as they were
            ' before this run.
            If bas255 = "1" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ""
            ElseIf bas255 = "2" Then
                d_mklfa = ""
                C_mklfa = ComboBox19.Text.Trim
            ElseIf bas255 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ComboBox19.Text.Trim
            End If
 
            Call Refdata()
            ' Both pickers are turned into text with a four-digit year, two-digit month and
            ' two-digit day, joined by slashes. The later due-date text uses the same pattern.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")

            ' For_time takes the hour and then the minute. The value it leaves in Tdatet is copied
            ' to tt_time1 before the second call with DateTimePicker2 fills Tdatet again for
            ' tt_time, so the order of the copies matters.
            m400 = DateTimePicker3.Value.Minute
            h400 = DateTimePicker3.Value.Hour
            Call For_time(h400, m400)
            tt_time1 = Tdatet

            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            Call For_time(h400, m400)
            tt_time = Tdatet

            ' ListView6 is rebuilt with every row whose selling price in Column9 is below its
            ' limit in Column27, unless bas714 is "1". A limit of zero or less counts as no limit.
            ' For example, a price of 8 with a limit of 10 is listed, and the last column shows 8
            ' - 10 = -2 in red.
            ListView6.Items.Clear()
            shooo_103 = "0"
            For g As Integer = "0" To cr11
                p_sel_103 = Val(DataGridView1.Rows(g).Cells("Column9").Value)
                p_sellimt_103 = Val(DataGridView1.Rows(g).Cells("Column27").Value)
                If bas714 <> "1" And p_sel_103 < p_sellimt_103 And p_sellimt_103 > 0 Then
                    item = ListView6.Items.Add(DataGridView1.Rows(g).Cells("Column1").Value)
                    item.SubItems.Add(DataGridView1.Rows(g).Cells("Column2").Value)
                    item.SubItems.Add(DataGridView1.Rows(g).Cells("Column27").Value).ForeColor = Color.DarkGreen
                    item.SubItems.Add(DataGridView1.Rows(g).Cells("Column9").Value).ForeColor = Color.Blue
                    item.SubItems.Add(DataGridView1.Rows(g).Cells("Column9").Value - DataGridView1.Rows(g).Cells("Column27").Value).ForeColor = Color.Red
                    ' Per-subitem colours only show when UseItemStyleForSubItems is off. Without
                    ' this line the green, blue and red set above would be replaced by the item's
                    ' own colour.
                    item.UseItemStyleForSubItems = False
                    shooo_103 = "1"
                End If
            Next
            ' If any row is below its price limit, GroupBox1 is shown with the list and the save
            ' stops until the prices change.
            If shooo_103 = "1" Then
                GroupBox1.Visible = True
                GroupBox1.BringToFront()
                Exit Sub
            End If


            ' A credit invoice, whether its label is Arabic or English, needs a customer name in
            ' TextBox2. Answering OK moves focus to TextBox2 and ends the handler.
            If (TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل") Or (TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit") Then
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If

            ' Delivery_inv is always stored as the Arabic text, whichever language ComboBox14
            ' shows, so the later tests compare only against Arabic. If ComboBox14 matches neither
            ' option, the value from the previous run stays.
            If ComboBox14.Text = "أمر تسليم" Or ComboBox14.Text = "Order Delivery" Then
                Delivery_inv = "أمر تسليم"

            ElseIf ComboBox14.Text = "مباشر" Or ComboBox14.Text = "Direct" Then
                Delivery_inv = "مباشر"
            End If

            ' A delivery order needs the customer's mobile number in TextBox12. This test does not
            ' trim, so text made only of spaces passes it.
            If Delivery_inv = "أمر تسليم" And TextBox12.Text = "" Then
                MsgBox("الرجاء ادخال رقم جوال الزبون", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' A branch must be chosen in ToolStripComboBox2 before any further check runs.
            If ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("الرجاء اختيار اسم الفرع أولاً", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If


            ' For a card payment, a nonzero Label92 is a difference still open. When msg1_103 is 5
            ' and Label25 equals Label92 negated, for example Label25 100 and Label92 -100,
            ' TextBox6 takes 100 and Label92 becomes 0, so the card check further down passes. Any
            ' other nonzero difference stops the save.
            If Val(Label92.Text.Trim) <> 0 And (ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card") Then
                If msg1_103 = 5 Then
                    If Val(Label25.Text) = Val(Label92.Text.Trim) * -1 Then
                        TextBox6.Text = Val(Label25.Text)
                        Label92.Text = 0
                    Else
                        MsgBox("لا يمكن حفظ الفاتورة لأن مبلغ السداد مختلف عن رصيد الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                Else
                    MsgBox("لا يمكن حفظ الفاتورة لأن مبلغ السداد مختلف عن رصيد الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            End If


            ' The customer name is looked up as an account in treetable with cchek '1'. If nothing
            ' matches, Yes lets the save go on anyway. Any other answer selects the text in
            ' TextBox2, sets clos1 to "1" and stops.
            If TextBox2.Text.Trim <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    If MessageBox.Show("الرجاء التحقق من اسم حساب الزبون؟", "تنبيه", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        clos1 = "1"
                        Exit Sub
                    End If
                End If
            End If

            ' A delivery order needs bas249 to name an existing treetable account. This lookup
            ' does not filter on cchek, unlike the customer lookup above. An empty bas249 or a
            ' missing account stops the save, with the message in Arabic for close_lan 1 or 3 and
            ' in English for 2.
            If Delivery_inv = "أمر تسليم" Then
                If bas249 = "" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب بضاعة التسليم في واجهة خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check your account goods delivery and invoices options interface", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        Exit Sub
                    End If
                Else
                    strSQL1 = "select * from treetable where acom = @acom order by aname asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", bas249)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("الرجاء التحقق من حساب بضاعة التسليم في واجهة خيارات الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check your account goods delivery and invoices options interface", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' The stock checks run only while tajahl is "0". When bas29 is "1", a new invoice
            ' calls Mat_limit once per row in mode 1, passing the item, the numeric quantity,
            ' Column4, the invoice date and Column11. amok is reset first and tested after the
            ' calls.
            If tajahl = "0" Then
                If bas29 = "1" Then
                    ListView2.Items.Clear()
                    ListView3.Items.Clear()
                    amok = "0"
                    If add_fa = "0" Then
                        For ty = "0" To cr11
                            Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                        ' Every entry in ListView3 and ListView2 is ticked. An exception while
                        ' ticking is swallowed here, so it cannot reach the outer Catch and end
                        ' the handler.
                        Try
                            If ListBox3.Items.Count >= 0 Then
                                For c As Integer = "0" To ListView3.Items.Count - 1
                                    ListView3.Items.Item(c).Checked = True
                                Next
                            End If


                            If ListBox2.Items.Count >= 0 Then
                                For c2 As Integer = "0" To ListView2.Items.Count - 1
                                    ListView2.Items.Item(c2).Checked = True
                                Next
                            End If

                        Catch ex As Exception
                        End Try

                    End If
                    ' When amok is "1", GroupBox22 is shown with ListView3 in front, clos1 is set
                    ' to "1" and the save stops.
                    If amok = "1" Then
                        GroupBox22.Visible = True
                        ListView2.Visible = False
                        ListView3.Visible = True
                        ListView3.BringToFront()
                        GroupBox22.BringToFront()
                        clos1 = "1"
                        Exit Sub
                    ElseIf amok = "0" Then
                    End If
                End If

                ' When bas31 is "1", the rows are checked again in mode 2 after ListView2 is
                ' cleared. For an edited invoice the calls are skipped, so ListView2 stays empty
                ' and amok1 keeps the "0" set here.
                If bas31 = "1" Then
                    ListView2.Items.Clear()
                    amok1 = "0"
                    If add_fa = "0" Then
                        For ty = "0" To cr11
                            Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                    End If
                    Try
                        If ListView2.Items.Count - 1 >= 0 Then
                            For c2 As Integer = "0" To ListView2.Items.Count - 1
                                ListView2.Items.Item(c2).Checked = True
                            Next
                        End If

                    Catch ex As Exception
                    End Try
                    ' When amok1 is "1", bas417 decides Button8 before GroupBox22 opens. A bas417
                    ' of "1" enables it. An empty or "0" bas417 reads the seventh subitem of each
                    ' entry: with bas417 "0", a zero enables Button8, and the first negative value
                    ' disables it and ends the scan. Text that CDec cannot convert throws and ends
                    ' the handler through the outer Catch.
                    If amok1 = "1" Then
                        If bas417 = "" Or bas417 = "0" Then
                            For Each it As ListViewItem In ListView2.Items
                                Dim K20 As Decimal
                                K20 = CDec((it.SubItems(6).Text))
                                If bas417 = "0" And K20 = 0 Then
                                    Button8.Enabled = True
                                ElseIf K20 < 0 Then
                                    Button8.Enabled = False
                                    Exit For
                                End If
                            Next
                        ElseIf bas417 = "1" Then
                            Button8.Enabled = True
                        End If

                        ' ListView2 is brought in front of ListView3 inside GroupBox22, clos1 is
                        ' set to "1", and the save stops so the user can act on the listed rows.
                        ListView3.Visible = False
                        ListView2.Visible = True
                        ListView2.BringToFront()
                        GroupBox22.Visible = True
                        GroupBox22.BringToFront()
                        clos1 = "1"
                        Exit Sub
                    ElseIf amok1 = "0" Then
                    End If
                Else
                    ' Without bas31, the same mode 2 check runs only when bas417 is empty or "0".
                    ' For any other bas417, Button8 is enabled and the save continues.
                    If bas417 = "" Or bas417 = "0" Then
                        ListView2.Items.Clear()
                        amok1 = "0"
                        If add_fa = "0" Then
                            For ty = "0" To cr11
                                Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                            Next
                        End If
                        Try
                            If ListView2.Items.Count - 1 >= 0 Then
                                For c2 As Integer = "0" To ListView2.Items.Count - 1
                                    ListView2.Items.Item(c2).Checked = True
                                Next
                            End If
                        Catch ex As Exception
                        End Try

                        ' g3 becomes "n" once any entry has a negative seventh subitem while bas31
                        ' is "0", and later entries cannot change it back. Only then is GroupBox22
                        ' shown and the save stopped, with Button8 disabled when bas417 is "0".
                        ' Otherwise the save continues even though amok1 is "1".
                        If amok1 = "1" Then
                            Dim K20 As Decimal
                            Dim g3 As String
                            For Each it As ListViewItem In ListView2.Items
                                K20 = CDec((it.SubItems(6).Text))
                                If bas31 = "1" And K20 = 0 Then
                                    If g3 <> "n" Then
                                        g3 = y
                                    End If
                                ElseIf bas31 = "0" And K20 = 0 Then
                                    If g3 <> "n" Then
                                        g3 = y
                                    End If
                                ElseIf bas31 = "0" And K20 < 0 Then
                                    If g3 <> "n" Then
                                        g3 = "n"
                                    End If
                                End If
                            Next
                            If g3 = "n" Then
                                ListView3.Visible = False
                                ListView2.Visible = True
                                ListView2.BringToFront()
                                GroupBox22.Visible = True
                                GroupBox22.BringToFront()
                                clos1 = "1"
                                If bas417 = "0" Then
                                    Button8.Enabled = False
                                End If
                                Exit Sub
                            End If

                        ElseIf amok1 = "0" Then
                        End If
                    Else
                        Button8.Enabled = True
                    End If
                End If
            End If

            ' creditt is called with the trimmed customer name before the two credit checks that
            ' read depdt and cepdt.
            If TextBox2.Text <> "" Then
                Call creditt("treetable", TextBox2.Text.Trim)
            End If

            ' A positive depdt is a limit on TextBox17 plus Label29. The test uses >=, so
            ' TextBox17 700 and Label29 300 sum to 1000 and already trigger for a limit of 1000.
            ' When bas577 is "1", OK lets the save go on; otherwise the save stops.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If bas577 = "1" Then
                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & depdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & depdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If


            ' cepdt is tested on Label29 minus TextBox17 instead. For example, 900 - 200 = 700
            ' triggers for a limit of 700, with the same choice through bas577.
            If cepdt > 0 Then
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If bas577 = "1" Then
                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & cepdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & cepdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If


            ' The due date is the invoice date plus the number of days in TextBox4, kept in det3.
            ' Blank or non-numeric text gives 0 days, so the due date then equals the invoice
            ' date.
            d_t = Val(TextBox4.Text.Trim)
            det3.Value = DateTimePicker1.Value.AddDays(d_t)
            datese_ne = Format(det3.Value, "yyyy/MM/dd")


            ' The payment type sets the Arabic and English kind names and a short code: i1 for
            ' credit, i2 for cash and i18 for card. An unmatched ComboBox1 text keeps the values
            ' left by the previous run.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then

                KIND_A = "مبيع آجل"
                KIND_E = "Credit Sales"
                KIND_R = "i1"
                KIND_BA = "آجل"
                KIND_BE = "Credit"

            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                KIND_A = "مبيع نقدي"
                KIND_E = "Cash Sales"
                KIND_R = "i2"
                KIND_BA = "نقدي"
                KIND_BE = "Cash"
            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                KIND_A = "مبيع بطاقة"
                KIND_E = "Card Sales"
                KIND_R = "i18"
                KIND_BA = "بطاقة"
                KIND_BE = "Card"

            End If

            ' The entry texts name25 to name31 follow close_lan, and 3 uses the same Arabic texts
            ' as 1. When snscub is "1", decl joins TextBox3, now_number_bill and the document
            ' number from TextBox7; otherwise decl is TextBox3 alone. Any other close_lan leaves
            ' all of these unchanged.
            If close_lan = "1" Then
                name25 = "فاتورة مبيعات"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
                name31 = "تسديد قيمة فاتورة بطاقة بنكية"
                If snscub = "1" Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " المستند " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If

            ElseIf close_lan = "2" Then
                name25 = "Sales invoice"
                name26 = "Payment of cash bill"
                name27 = "Down payment on the bill of sale"
                name28 = "Entitlement on the bill of sale"
                name29 = "Discount given on the bill of sale"
                name30 = "Transfer expenses on the bill of sale"
                name31 = "Paying a bank card bill"
                If snscub = "1" Then
                    decl = TextBox3.Text.Trim & " Invoice number " & now_number_bill & " Bonds number " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If

            ElseIf close_lan = "3" Then
                name25 = "فاتورة مبيعات"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
                name31 = "تسديد قيمة فاتورة بطاقة بنكية"
                If snscub = "1" Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " المستند " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If

            End If

            ' Each price level is stored in both languages, whichever label ComboBox6 shows. Text
            ' that matches no level leaves PRICE_A and PRICE_E as they were.
            If ComboBox6.Text = "جملة" Or ComboBox6.Text = "Wholesale" Then

                PRICE_A = "جملة"
                PRICE_E = "Wholesale"
            ElseIf ComboBox6.Text = "1/2 جملة" Or ComboBox6.Text = "Half wholesale" Then

                PRICE_A = "1/2 جملة"
                PRICE_E = "Half wholesale"
            ElseIf ComboBox6.Text = "موزع" Or ComboBox6.Text = "Distributor" Then

                PRICE_A = "موزع"
                PRICE_E = "Distributor"
            ElseIf ComboBox6.Text = "تصدير" Or ComboBox6.Text = "Export" Then

                PRICE_A = "تصدير"
                PRICE_E = "Export"
            ElseIf ComboBox6.Text = "مفرق" Or ComboBox6.Text = "Retail" Then

                PRICE_A = "مفرق"
                PRICE_E = "Retail"
            ElseIf ComboBox6.Text = "مستهلك" Or ComboBox6.Text = "Customer" Then

                PRICE_A = "مستهلك"
                PRICE_E = "Customer"
            ElseIf ComboBox6.Text = "آخر بيع" Or ComboBox6.Text = "Last sale" Then

                PRICE_A = "آخر بيع"
                PRICE_E = "Last sale"
            ElseIf ComboBox6.Text = "سعرآخر بيع للزبون" Or ComboBox6.Text = "Last sale customer price" Then

                PRICE_A = "سعرآخر بيع للزبون"
                PRICE_E = "Last sale customer price"
            ElseIf ComboBox6.Text = "السعر الوسطي" Or ComboBox6.Text = "Average price" Then

                PRICE_A = "السعر الوسطي"
                PRICE_E = "Average price"
            ElseIf ComboBox6.Text = "آخر شراء" Or ComboBox6.Text = "last Buy" Then

                PRICE_A = "آخر شراء"
                PRICE_E = "last Buy"
            End If

            ' For a new card invoice with saveeee "1", a nonzero Label92 means the payments do not
            ' add up to the invoice amount. The save stops and TabItem2 is opened.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                If add_fa = "0" Then
                    If saveeee = "1" Then
                        If Val(Label92.Text) <> 0 Then
                            MsgBox("لا يمكن حفظ الفاتورة لان مجموع الدفعات لا تساوي القيمة المطلوبة للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            TabControl1.SelectedTab = TabItem2
                            Exit Sub
                        End If
                    End If
                End If
                ' An amount above zero in TextBox22, TextBox25 or TextBox27 needs a card type in
                ' ComboBox12, ComboBox16 or ComboBox17 in turn. A cash remainder in TextBox29
                ' needs an account in ComboBox18. The first missing choice opens TabItem2 and puts
                ' focus on that box.
                If Val(TextBox22.Text.Trim) > 0 And ComboBox12.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الاولى", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2
                    ComboBox12.Select()
                    ComboBox12.Focus()
                    Exit Sub
                End If
                If Val(TextBox25.Text.Trim) > 0 And ComboBox16.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثانية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2
                    ComboBox16.Select()
                    ComboBox16.Focus()
                    Exit Sub
                End If

                If Val(TextBox27.Text.Trim) > 0 And ComboBox17.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثالثة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2
                    ComboBox17.Select()
                    ComboBox17.Focus()
                    Exit Sub
                End If

                If Val(TextBox29.Text.Trim) > 0 And ComboBox18.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد حساب الباقي النقدي لعملية السداد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2
                    ComboBox18.Select()
                    ComboBox18.Focus()
                    Exit Sub
                End If
            End If


            If add_fa = "0" Then
                If tajahl = "0" Then
                    ' With tajahl "0" and bas25 "1", the user must confirm the new save with OK.
                    ' bas25 also fills the progress bar after the save.
                    If bas25 = "1" Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Unless msg1_103 is 5, a document number in TextBox7 that already exists in bill2
                ' as scubnum is reported with the bnumber of the last matching row. OK continues
                ' and Cancel stops.
                If msg1_103 <> 5 Then
                    If TextBox7.Text.Trim <> "" Then
                        strSQL26 = "select * from bill2 where scubnum = @scubnum"
                        data_adapter26 = New SqlClient.SqlDataAdapter(strSQL26, CSUD)
                        data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                        data_set26 = New DataSet()
                        data_adapter26.Fill(data_set26)
                        kk26 = data_set26.Tables(0).Rows.Count - 1
                        If kk26 >= 0 Then
                            data_row26 = data_set26.Tables(0).Rows(kk26)

                            If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                                Exit Sub
                            End If

                        End If

                    End If
                End If

                ' After Sa, bas26 chooses the handler that runs next: 1, 2 or 4 call
                ' ToolStripButton13_Click, 5 or 7 call ToolStripButton14_Click, and 6 calls
                ' ToolStripSplitButton3_ButtonClick.
                Call Sa()
                If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then
                    Call ToolStripButton13_Click(sender, e)

                ElseIf bas26 = 5 Or bas26 = 7 Then
                    Call ToolStripButton14_Click(sender, e)
                ElseIf bas26 = 6 Then
                    Call ToolStripSplitButton3_ButtonClick(sender, e)
                End If

                ' ToolStripButton1_Click runs after every new save, whatever bas26 holds. Form76
                ' is then activated and brought to the front.
                Call ToolStripButton1_Click(sender, e)
                If bas25 = "1" Then
                    ProgressBar1.Value = 100
                End If
                Form76.Activate()

                Form76.BringToFront()

            ElseIf add_fa = "1" Then
                ' For an edit with bas649 "1", the names in ToolStripComboBox2 and
                ' ToolStripComboBox4 must equal branch_A and branch_e, so an existing invoice
                ' cannot be moved to another branch.
                If bas649 = "1" Then
                    If ToolStripComboBox2.Text.Trim <> branch_A Then
                        MsgBox("عذرا لا يمكن تعديل فرع الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If

                    If ToolStripComboBox4.Text.Trim <> branch_e Then
                        MsgBox("عذرا لا يمكن تعديل فرع الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
                ' The edit confirmation appears only when tajahl is "0", bas25 is "1" and msg1_103
                ' is "1". Its language follows close_lan.
                If tajahl = "0" Then
                    If bas25 = "1" Then
                        If msg1_103 = "1" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                                    Exit Sub
                                End If
                            ElseIf close_lan = "2" Then
                                If MessageBox.Show("Are you sure you want to modify this bill", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                ' And binds tighter than Or, so this reads as save11 "0" together with cash in
                ' either language. With depk 1 or 2, Panel2 opens centred on the form. TextBox23
                ' takes the document number, Label99 the amount from TextBox17, and Label102 that
                ' amount less TextBox16, for example 500 - 200 = 300. The grid is disabled, dkyf
                ' becomes "1", and the update waits for Panel2.
                If save11 = "0" And ComboBox1.Text = "نقدي" Or save11 = "0" And ComboBox1.Text = "Cash" Then
                    If depk = "1" Or depk = 2 Then
                        TextBox23.Text = TextBox7.Text.Trim
                        Label99.Text = TextBox17.Text.Trim
                        Label102.Text = Val(Label99.Text) - Val(TextBox16.Text.Trim)
                        Panel2.Visible = True
                        If close_lan = "1" Then
                            Button6.Text = "تعديل"
                        ElseIf close_lan = "2" Then
                            Button6.Text = "Modify"
                        ElseIf close_lan = "3" Then
                            Button6.Text = "تعديل"

                        End If

                        DataGridView1.Enabled = False
                        Panel2.BringToFront()
                        Panel2.Top = Me.Height / 2 - Panel2.Height / 2
                        Panel2.Left = Me.Width / 2 - Panel2.Width / 2
                        Panel2.Select()
                        TextBox16.Focus()
                        dkyf = "1"
                        Exit Sub
                    End If
                End If

                ' An invoice with a delivery invoice in drarador35 cannot be edited. That row is
                ' matched on the bill number plus fff1 and fff2, with Nothing passed as "".
                strsql15 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 order by taa01"
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                ' Val followed by CStr normalises the bill number before it is compared with
                ' taa01. For example, " 0042" becomes "42".
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(now_number_bill)))
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa02", If(fff1, ""))
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa03", If(fff2, ""))
                data_set15 = New DataSet()
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                If kk15 >= 0 Then
                    MsgBox("لا يمكن تعديل فاتورة مبيعات لها فاتورة تسليم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' usellu must equal 1 for an edit. This check comes after the delivery lookup, so
                ' an invoice that has a delivery invoice reports that first.
                If usellu <> 1 Then
                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' This is the same document number check as for a new invoice, except that a match
                ' on the bill being edited is ignored because its bnumber equals now_number_bill.
                If TextBox7.Text.Trim <> "" Then
                    strSQL26 = "select * from bill2 where scubnum = @scubnum"
                    data_adapter26 = New SqlClient.SqlDataAdapter(strSQL26, CSUD)
                    data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                    data_set26 = New DataSet()
                    data_adapter26.Fill(data_set26)
                    kk26 = data_set26.Tables(0).Rows.Count - 1
                    If kk26 >= 0 Then
                        data_row26 = data_set26.Tables(0).Rows(kk26)
                        If Val(data_row26("bnumber")) <> Val(now_number_bill) Then

                            If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                                Exit Sub
                            End If
                        End If
                    End If
                End If


                ' After Upd, tajahl and dkyf are cleared before the success message, so they are
                ' reset even when bas25 is not "1".
                Call Upd()

                tajahl = "0"
                dkyf = "0"
                If bas25 = "1" Then
                    ProgressBar1.Value = 100
                    If msg1_103 = "1" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Else
                            MsgBox("Editing Completed Successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                        End If
                    End If

                End If
                ' With msg1_103 "1", bas26 values 1, 2 or 4 call ToolStripButton13_Click and 5
                ' calls ToolStripButton14_Click. Unlike a new save, 6 and 7 call nothing here.
                ' ToolStripTextBox1_Leave runs after every update.
                If msg1_103 = "1" Then

                    If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then
                        Call ToolStripButton13_Click(sender, e)
                    ElseIf bas26 = 5 Then
                        Call ToolStripButton14_Click(sender, e)
                    End If
                End If
                Call ToolStripTextBox1_Leave(sender, e)
 
            End If

            ' This is reached only when no check stopped the handler. tajahl and clos1 return to
            ' "0" here, so a later run starts again with the stock checks active.
            tajahl = "0"
            ProgressBar1.Value = "0"
            clos1 = "0"


        Catch ex As Exception
            ' Any exception that reaches this point, such as a failed database fill or a CDec that
            ' cannot convert, is shown with its message under a fixed caption.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")

        Finally
            ' Finally runs on every path, including each Exit Sub inside the Try, so the progress
            ' bar ends at zero even after it was set to 100.
            ProgressBar1.Value = "0"
        End Try

    End Sub


End Class
