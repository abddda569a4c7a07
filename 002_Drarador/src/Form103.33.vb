' Runs when Process2 exits and serves as the save-or-update path for the sales invoice on this
' form. It checks the grid rows and header fields, the cost centre, the customer and delivery
' accounts, stock limits and credit limits. It then fills shared globals (sale kind, description
' texts, price level) and calls Sa for a new invoice (add_fa = "0") or Upd for an edited one
' (add_fa = "1"). Each check leaves the Sub early, so their order decides which message the user
' sees first. clos1 is set to "1" whenever the save stops to show a review panel, and reset to "0"
' after a completed pass. Any exception is shown in a message box, and the Finally block resets
' the progress bar.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports System.Security.Cryptography

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control comes here when Process2 raises Exited, so the whole save runs as that event's
    ''' handler; sender and e are passed on unchanged to the toolbar handlers called after saving.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process2.Exited
        ' ndy holds the result of the stock-limit scan in the bas417 branch; once it is "n" no
        ' later row changes it, and only "n" stops the save.
        Dim ndy As String
        Try

            ' In demo mode c_dem is called with the bill2 table name first; if tajw reads "d"
            ' afterwards, GroupBox23 is shown, two toolbar buttons and two menu items are disabled
            ' and nothing is saved.
            If demo1 = "1" Then
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If
            ' A blank TextBox8 is replaced by "0" so that later reads of it get a number.
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = "0"
            End If
            ' EndEdit commits the cell still being typed into, so the loops below see its value;
            ' from here on cr11 is used as the index of the last invoice row by every row loop.
            DataGridView1.EndEdit()
            Lap_datagridveiw1()

            ' Every row must carry a positive quantity in Column3; a row with 0 or -2, for
            ' example, stops the save and names the item from Column2 and Column1.
            For bilx As Integer = "0" To cr11
                If Val(DataGridView1.Rows(bilx).Cells("Column3").Value) <= 0 Then

                    MsgBox(" لايمكن حفظ الفاتورة بسبب كمية المادة " & (DataGridView1.Rows(bilx).Cells("Column2").Value) & " " & (DataGridView1.Rows(bilx).Cells("Column1").Value), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
            Next

            ' An empty grid gives cr11 = -1, so the quantity loop runs no iterations and the save
            ' ends here with no message.
            If cr11 < 0 Then Exit Sub
            ' A cost-centre name is checked against mklfa rows with mklfa8 = 0; any match rejects
            ' the name, and only a name with no such row reaches Mklfa.
            If ComboBox19.Text.Trim <> "" Then
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    Mklfa()
                End If
            End If
            ' bas255 decides which global receives the cost centre: "1" fills d_mklfa only, "2"
            ' fills C_mklfa only, "3" fills both; any other value leaves both as they were.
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

            Refdata()
            ' Both dates are formatted as "yyyy/MM/dd" strings; datese is passed to every
            ' Mat_limit call below.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")

            ' For_time takes the hour and minute and its result is read back from Tdatet, so each
            ' picker's values must be loaded and passed just before its own Tdatet is copied; h400
            ' and m400 are reused for both pickers.
            m400 = DateTimePicker3.Value.Minute
            h400 = DateTimePicker3.Value.Hour
            For_time(h400, m400)
            tt_time1 = Tdatet

            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet

            ' Price-floor check. Unless bas714 is "1", each row whose price in Column9 is below a
            ' positive limit in Column27 is listed with limit, price and difference. For example,
            ' price 8 with limit 10 shows -2 in red. A limit of 0 turns the check off for that
            ' row.
            ListView6.Items.Clear()
            shooo_103 = "0"
            For bs9 As Integer = "0" To cr11
                p_sel_103 = Val(DataGridView1.Rows(bs9).Cells("Column9").Value)
                p_sellimt_103 = Val(DataGridView1.Rows(bs9).Cells("Column27").Value)
                If bas714 <> "1" And p_sel_103 < p_sellimt_103 And p_sellimt_103 > 0 Then
                    item = ListView6.Items.Add(DataGridView1.Rows(bs9).Cells("Column1").Value)
                    item.SubItems.Add(DataGridView1.Rows(bs9).Cells("Column2").Value)
                    item.SubItems.Add(DataGridView1.Rows(bs9).Cells("Column27").Value).ForeColor = Color.DarkGreen
                    item.SubItems.Add(DataGridView1.Rows(bs9).Cells("Column9").Value).ForeColor = Color.Blue
                    item.SubItems.Add(DataGridView1.Rows(bs9).Cells("Column9").Value - DataGridView1.Rows(bs9).Cells("Column27").Value).ForeColor = Color.Red
                    ' UseItemStyleForSubItems must be False or the per-column colours set above
                    ' are ignored.
                    item.UseItemStyleForSubItems = False
                    shooo_103 = "1"
                End If
            Next

            ' Any row under its price limit shows GroupBox1 on top and stops the save before any
            ' account checks.
            If shooo_103 = "1" Then
                GroupBox1.Visible = True
                GroupBox1.BringToFront()
                Exit Sub
            End If

            ' And binds tighter than Or, so this reads as a blank customer combined with a credit
            ' sale in either language; a credit invoice cannot be saved without a customer name.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه",
            MessageBoxButtons.OK) = System.Windows.Forms.DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            ' Delivery_inv is always stored in its Arabic form, whatever language the combo shows;
            ' if ComboBox14 matches neither pair, Delivery_inv keeps its earlier value.
            If ComboBox14.Text = "أمر تسليم" Or ComboBox14.Text = "Order Delivery" Then
                Delivery_inv = "أمر تسليم"
            ElseIf ComboBox14.Text = "مباشر" Or ComboBox14.Text = "Direct" Then
                Delivery_inv = "مباشر"
            End If
            ' A delivery order cannot be saved while TextBox12 is empty.
            If Delivery_inv = "أمر تسليم" And TextBox12.Text = "" Then
                MsgBox("الرجاء ادخال رقم جوال الزبون", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("الرجاء اختيار اسم الفرع أولاً", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' For a card sale, a nonzero balance in Label92 is accepted only when msg1_103 is 5
            ' and Label25 equals its negation. For example, Label92 = -50 with Label25 = 50 puts
            ' 50 into TextBox6 and clears Label92. Any other case stops the save.
            If Val(Label92.Text.Trim) <> 0 And (ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card") Then
                If msg1_103 = 5 Then
                    If Val(Label25.Text) = (Val(Label92.Text.Trim) * -1) Then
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

            ' The customer name must match an account in treetable with cchek = '1'. If none is
            ' found, any answer but Yes puts focus back on TextBox2 and stops; Yes goes on with
            ' the unmatched name.
            If TextBox2.Text.Trim <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    If MessageBox.Show("الرجاء التحقق من اسم حساب الزبون؟", "تنبيه",
                    MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        clos1 = "1"
                        Exit Sub
                    End If
                End If
            End If
            ' A delivery order needs the delivery goods account in bas249, and that account must
            ' exist in treetable. The message follows close_lan ("1" or "3" Arabic, "2" English).
            ' With any other close_lan value no branch exits and the save continues.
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
                    strSQL1 = "select * from treetable where acom = '" & bas249 & "' order by aname asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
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
            ' All stock-limit scans run only while tajahl is "0"; tajahl is reset to "0" after
            ' every completed pass.
            If tajahl = "0" Then
                ' With bas29 = "1" and a new invoice, Mat_limit is called in mode 1 for every row.
                ' amok is cleared first, and if it reads "1" afterwards GroupBox22 shows ListView3
                ' and the save stops.
                If bas29 = "1" Then
                    ListView2.Items.Clear()
                    ListView3.Items.Clear()
                    amok = "0"
                    If add_fa = "0" Then
                        For ty = "0" To cr11
                            Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                        Try
                            ' Every item in ListView3 and ListView2 is ticked; the empty Catch
                            ' swallows any error raised while ticking.
                            If ListBox3.Items.Count >= 0 Then
                                For bb As Integer = "0" To ListView3.Items.Count - 1
                                    ListView3.Items(bb).Checked = True
                                Next
                            End If
                            If ListBox2.Items.Count >= 0 Then
                                For Abo As Integer = "0" To ListView2.Items.Count - 1
                                    ListView2.Items(Abo).Checked = True
                                Next
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                    If amok = "1" Then
                        GroupBox22.Visible = True
                        ListView2.Visible = False
                        ListView3.Visible = True
                        ListView3.BringToFront()
                        GroupBox22.BringToFront()
                        clos1 = "1"
                        Exit Sub
                    End If
                End If
                ' With bas31 = "1", new invoices are scanned in mode 2 into ListView2 and every
                ' result is ticked. If amok1 is then "1", the review panel is always shown and the
                ' save stops. Only Button8's state varies with bas417.
                If bas31 = "1" Then
                    ListView2.Items.Clear()
                    amok1 = "0"
                    If add_fa = "0" Then
                        For ty = "0" To cr11
                            Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                    End If
                    Try
                        If ListView2.Items.Count - 1 >= 0 Then
                            For sho9 As Integer = "0" To ListView2.Items.Count - 1
                                ListView2.Items(sho9).Checked = True
                            Next
                        End If
                    Catch ex As Exception

                    End Try
                    If amok1 = "1" Then
                        ' With bas417 "" or "0", any row whose seventh column is below zero
                        ' disables Button8 and ends the loop; a zero row enables it only when
                        ' bas417 is "0". bas417 = "1" enables Button8 without scanning.
                        If bas417 = "" Or bas417 = "0" Then
                            For Each i As ListViewItem In ListView2.Items
                                ' CDec throws on non-numeric text in the seventh column, and that
                                ' exception goes to the outer Catch, which ends the save.
                                Dim By As Decimal = CDec(i.SubItems(6).Text)
                                If bas417 = "0" And By = 0 Then
                                    Button8.Enabled = True
                                ElseIf By < 0 Then
                                    Button8.Enabled = False
                                    Exit For
                                End If
                            Next
                        Else
                            If bas417 = "1" Then
                                Button8.Enabled = True
                            End If
                        End If
                        ListView3.Visible = False
                        ListView2.Visible = True
                        ListView2.BringToFront()
                        GroupBox22.Visible = True
                        GroupBox22.BringToFront()
                        clos1 = "1"
                        Exit Sub
                    End If
                Else
                    ' When bas31 is not "1", the mode-2 scan runs only for bas417 "" or "0"; any
                    ' other bas417 value just enables Button8 and lets the save go on.
                    If bas417 = "" Or bas417 = "0" Then
                        ListView2.Items.Clear()
                        amok1 = "0"
                        If add_fa = "0" Then
                            For ty = "0" To cr11
                                Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                            Next
                        End If
                        Try
                            If ListView2.Items.Count - 1 >= 0 Then
                                For sho9 As Integer = "0" To ListView2.Items.Count - 1
                                    ListView2.Items(sho9).Checked = True
                                Next
                            End If
                        Catch ex As Exception

                        End Try
                        If amok1 = "1" Then
                            ' While bas31 is "0", a row whose seventh column is below zero sets
                            ' ndy to "n"; rows at zero leave the result open.
                            For Each i As ListViewItem In ListView2.Items
                                Dim By As Decimal = CDec(i.SubItems(6).Text)
                                If bas31 = "1" And By = 0 Then
                                    If ndy <> "n" Then
                                        ndy = y
                                    End If
                                ElseIf bas31 = "0" And By = 0 Then
                                    If ndy <> "n" Then
                                        ndy = y
                                    End If
                                ElseIf bas31 = "0" And By < 0 Then
                                    If ndy <> "n" Then
                                        ndy = "n"
                                    End If
                                End If
                            Next
                            ' Only ndy = "n" stops the save and shows ListView2; if no row went
                            ' negative, the save continues even though amok1 was "1". With bas417
                            ' = "0", Button8 is also disabled.
                            If ndy = "n" Then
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
                        End If
                    Else
                        Button8.Enabled = True
                    End If
                End If
            End If
            ' creditt is called for the named customer, and depdt and cepdt are compared right
            ' after it; a customer with neither value above 0 skips both credit checks.
            If TextBox2.Text <> "" Then
                creditt("treetable", TextBox2.Text.Trim)
            End If
            ' The limit is reached when TextBox17 plus Label29 is at least depdt. For example,
            ' with depdt 1000, Label29 700 and TextBox17 300, 1000 ≥ 1000 triggers it. bas577 =
            ' "1" lets the user go on with OK; otherwise the save is refused.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If bas577 = "1" Then
                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & depdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & depdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If
            ' The second limit uses the difference Label29 minus TextBox17. For example, 900 - 100
            ' = 800 against a cepdt of 800 triggers it, with the same bas577 override rule.
            If cepdt > 0 Then
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If bas577 = "1" Then
                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & cepdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & cepdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If

            End If
            ' The due date is the invoice date plus TextBox4 days. For example, 30 gives a date 30
            ' days after DateTimePicker1, and a blank box gives 0 and the same day; det3 holds the
            ' result before it is formatted.
            d_t = Val(TextBox4.Text.Trim)
            det3.Value = DateTimePicker1.Value.AddDays(d_t)
            datese_ne = Format(det3.Value, "yyyy/MM/dd")

            ' The payment type fills the KIND_* globals in both languages, with KIND_R set to i1,
            ' i2 or i18. A combo text matching no pair leaves the earlier values in place.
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

            ' close_lan "1" and "3" load the same Arabic texts and "2" the English ones. When
            ' snscub is "1", decl appends now_number_bill and the document number from TextBox7 to
            ' the TextBox3 note.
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
            ' ComboBox6 in either language sets the matching PRICE_A and PRICE_E pair; text
            ' matching none of the ten pairs leaves the earlier pair unchanged.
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
            ' Card sales are checked in this order. A new invoice with saveeee = "1" and a nonzero
            ' Label92 is refused. Then each card amount (TextBox22, 25, 27) needs a card type, and
            ' a TextBox29 amount needs ComboBox18. Each failure opens TabItem2 first.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                If add_fa = "0" AndAlso saveeee = "1" AndAlso Val(Label92.Text) <> 0 Then
                    MsgBox("لا يمكن حفظ الفاتورة لان مجموع الدفعات لا تساوي القيمة المطلوبة للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2
                    Exit Sub
                End If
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
            ' New invoice path. The optional confirmation asked when bas25 is "1" comes before the
            ' duplicate-document check and the save.
            If add_fa = "0" Then
                If tajahl = "0" AndAlso bas25 = "1" Then
                    If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه",
                MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
                ' The document number is looked up in bill2 unless msg1_103 is 5. The message
                ' names the bnumber of the last matching row, and OK saves anyway.
                If msg1_103 <> 5 AndAlso TextBox7.Text.Trim <> "" Then
                    strSQL26 = "select * from bill2 where scubnum = @scubnum"
                    data_adapter26 = New SqlClient.SqlDataAdapter(strSQL26, CSUD)
                    data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                    data_set26 = New DataSet()
                    data_adapter26.Fill(data_set26)
                    kk26 = data_set26.Tables(0).Rows.Count - 1
                    If kk26 >= 0 Then
                        data_row26 = data_set26.Tables(0).Rows(kk26)
                        If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه",
                        MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                ' After Sa, bas26 picks the follow-up handler: "1", 2 or 4 run ToolStripButton13,
                ' 5 or 7 run ToolStripButton14, and 6 runs ToolStripSplitButton3.
                ' ToolStripButton1_Click then runs in every case and Form76 is brought forward.
                Sa()
                If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then
                    ToolStripButton13_Click(sender, e)
                ElseIf bas26 = 5 Or bas26 = 7 Then
                    ToolStripButton14_Click(sender, e)
                ElseIf bas26 = 6 Then
                    ToolStripSplitButton3_ButtonClick(sender, e)
                End If
                ToolStripButton1_Click(sender, e)
                If bas25 = "1" Then
                    ProgressBar1.Value = 100
                End If
                Form76.Activate()
                Form76.BringToFront()
            ElseIf add_fa = "1" Then
                ' With bas649 = "1", the branch in both toolbar combos must still equal branch_A
                ' and branch_e.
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
                ' The edit confirmation is asked only when msg1_103 is "1" besides tajahl and
                ' bas25, so calls with any other msg1_103 skip it.
                If tajahl = "0" AndAlso bas25 = "1" AndAlso msg1_103 = "1" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه",
                MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Are you sure you want to modify this bill", "Warning",
                MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                ' Editing a cash invoice with save11 = "0" and depk 1 or 2 does not update yet.
                ' Panel2 opens with the document number and totals, and dkyf is set to "1".
                ' Label102 = Label99 - TextBox16, e.g. 500 - 200 = 300. A blank TextBox16 counts
                ' as 0.
                If (save11 = "0" And ComboBox1.Text = "نقدي" Or save11 = "0" And ComboBox1.Text = "Cash") AndAlso (depk = "1" Or depk = 2) Then
                    TextBox23.Text = TextBox7.Text.Trim
                    Label99.Text = TextBox17.Text.Trim
                    Label102.Text = Val(Label99.Text) - Val(TextBox16.Text.Trim)
                    Panel2.Visible = True
                    If close_lan = "1" Then
                        Button6.Text = "تعديل"
                    Else
                        If close_lan = "2" Then
                            Button6.Text = "Modify"
                        ElseIf close_lan = "3" Then
                            Button6.Text = "تعديل"
                        End If
                    End If
                    DataGridView1.Enabled = False
                    Panel2.BringToFront()
                    ' Panel2 is centred on the form from the current sizes before focus moves to
                    ' TextBox16.
                    Panel2.Top = Me.Height / 2 - Panel2.Height / 2
                    Panel2.Left = Me.Width / 2 - Panel2.Width / 2
                    Panel2.Select()
                    TextBox16.Focus()
                    dkyf = "1"
                    Exit Sub
                End If
                ' An invoice with a linked delivery invoice in drarador35 cannot be edited; the link
                ' is matched on the number, fff1 and fff2.
                strsql15 = "select * from drarador35 where taa01 = '" & Val(now_number_bill) & "' and taa02 = '" & fff1 & "' and taa03 = '" & fff2 & "' order by taa01"
                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_set15 = New DataSet()
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                If kk15 >= 0 Then
                    MsgBox("لا يمكن تعديل فاتورة مبيعات لها فاتورة تسليم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' Only usellu = 1 may edit; this is checked after the delivery-link test, so a
                ' linked invoice is refused first.
                If usellu <> 1 Then
                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' In edit mode, a document number found only on this same invoice passes silently.
                ' For example, editing invoice 12 finds bnumber 12 and asks nothing. Only the last
                ' returned row is compared.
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
                            If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه",
                            MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' After Upd, tajahl and dkyf are cleared, so the next save runs the stock scans
                ' again and no Panel2 edit is pending.
                Upd()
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
                ' Edit follow-ups cover fewer bas26 values than the new-invoice path: "1", 2 or 4
                ' run ToolStripButton13 and 5 runs ToolStripButton14; 6 and 7 run nothing here.
                If msg1_103 = "1" Then
                    If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then
                        ToolStripButton13_Click(sender, e)
                    ElseIf bas26 = 5 Then
                        ToolStripButton14_Click(sender, e)
                    End If
                End If
                ' ToolStripTextBox1_Leave runs after every completed edit, whatever msg1_103 was.
                ToolStripTextBox1_Leave(sender, e)
            End If
            ' These resets run only when neither path left early, so an early exit keeps clos1 and
            ' tajahl as they were set.
            tajahl = "0"
            ProgressBar1.Value = 0
            clos1 = "0"
        Catch bbb As Exception
            ' Any exception from a query, conversion or called handler ends the save here and
            ' shows its message under a fixed title.
            MsgBox(bbb.Message, MsgBoxStyle.Exclamation, "Sales Desk - A2542")
        Finally
            ' The progress bar goes back to 0 on every exit, including the early Exit Sub returns
            ' and caught exceptions.
            ProgressBar1.Value = 0
        End Try
    End Sub
End Class
