' Validates a sales invoice on the form and then either saves it as new or updates an existing one
' when Process2 exits. The handler runs its checks in a fixed order: quantities, cost centre,
' price floors, customer, delivery settings, card payments, stock limits and credit limits. It
' returns at the first check that fails, so only an invoice that passes all of them reaches Sa
' (new, add_fa "0") or Upd (edit, add_fa "1"). Along the way it fills shared fields such as
' datese, tt_time, KIND_*, PRICE_*, name25 to name31, decl, d_mklfa and C_mklfa, which are set
' before those calls. State such as clos1, tajahl and dkyf lives outside the method and carries
' between runs.
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception in the steps below is shown in a message box, and Finally zeroes ProgressBar1.
    ''' Exit Sub inside the Try still runs Finally, so the bar ends at 0 on every path, including
    ''' after it is set to 100.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process2.Exited
        Try
            ' In this mode c_dem("bill2") runs first, and tajw is read only after that call. If
            ' tajw is then "d", GroupBox23 is shown, two toolbar buttons and two menu items are
            ' disabled, and nothing is saved.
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
            ' A blank TextBox8 becomes "0", so the box is never left empty when the invoice is
            ' stored.
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = "0"

            End If
            ' EndEdit commits the cell still being edited, so the checks below see the user's last
            ' entry. Lap_datagridveiw1 runs before every loop that uses cr11 as the last grid row
            ' index.
            DataGridView1.EndEdit()
            Lap_datagridveiw1()
            ' Every row must have a positive Column3 quantity. Val turns blank or non-numeric text
            ' into 0, so a row with "", "abc" or "-2" blocks the save, and the message names the
            ' item by Column2 and Column1.
            For ty As Integer = 0 To cr11
                If Val(DataGridView1.Rows(ty).Cells("Column3").Value) <= 0 Then
                    MsgBox(" لايمكن حفظ الفاتورة بسبب كمية المادة " & DataGridView1.Rows(ty).Cells("Column2").Value & " " & DataGridView1.Rows(ty).Cells("Column1").Value, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

            Next
            ' When cr11 is below zero, the loop above runs no passes (For 0 To -1), and the
            ' handler stops here with nothing to save.
            If cr11 < 0 Then
                Exit Sub
            End If

            ' A cost-centre name that matches an mklfa row with mklfa8 = 0 is refused, and the
            ' message asks for a sub cost centre instead. Mklfa runs only when the name passes
            ' this check.
            If ComboBox19.Text.Trim <> "" Then
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then

                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                Mklfa()
            End If
            ' bas255 chooses where the cost centre goes: "1" fills d_mklfa only, "2" fills C_mklfa
            ' only, "3" fills both. Any other value leaves both fields as they were.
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

            ' Dates become zero-padded year/month/day strings with slashes, whatever the machine's
            ' culture.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")
            ' For_time leaves its result in Tdatet. Each result is copied right after its call,
            ' because the second call overwrites it: DateTimePicker3 gives tt_time1 and
            ' DateTimePicker2 gives tt_time.
            m400 = DateTimePicker3.Value.Minute
            h400 = DateTimePicker3.Value.Hour
            For_time(h400, m400)
            tt_time1 = Tdatet
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet

            ' A row is listed when bas714 is not "1", its Column27 limit is positive and its
            ' Column9 price is below that limit. For example, price 8 with limit 10 is listed,
            ' with a difference of 8 - 10 = -2 shown in red. A row whose limit is 0 is never
            ' listed.
            ListView6.Items.Clear()
            shooo_103 = "0"
            For i As Integer = 0 To cr11
                p_sel_103 = Val(DataGridView1.Rows(i).Cells("Column9").Value)
                p_sellimt_103 = Val(DataGridView1.Rows(i).Cells("Column27").Value)
                If bas714 <> "1" And p_sel_103 < p_sellimt_103 And p_sellimt_103 > 0 Then
                    item = ListView6.Items.Add(DataGridView1.Rows(i).Cells("Column1").Value)
                    item.SubItems.Add(DataGridView1.Rows(i).Cells("Column2").Value)
                    item.SubItems.Add(DataGridView1.Rows(i).Cells("Column27").Value).ForeColor = Color.DarkGreen
                    item.SubItems.Add(DataGridView1.Rows(i).Cells("Column9").Value).ForeColor = Color.Blue
                    item.SubItems.Add(DataGridView1.Rows(i).Cells("Column9").Value - DataGridView1.Rows(i).Cells("Column27").Value).ForeColor = Color.Red
                    ' Without this line, the item's own style would override the per-subitem
                    ' colours set above.
                    item.UseItemStyleForSubItems = False
                    shooo_103 = "1"
                End If

            Next
            ' If any row broke its price limit, GroupBox1 shows the list and the invoice is not
            ' saved.
            If shooo_103 = "1" Then
                GroupBox1.Visible = True
                GroupBox1.BringToFront()
                Exit Sub
            End If
            ' And binds tighter than Or, so this reads as (blank customer And Arabic credit) Or
            ' (blank customer And English Credit). A credit sale therefore needs a customer name,
            ' in either language.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            ' Delivery_inv always holds the Arabic value, whichever language the combo shows. If
            ' ComboBox14 matches neither option, the value from an earlier run is kept.
            If ComboBox14.Text = "أمر تسليم" Or ComboBox14.Text = "Order Delivery" Then
                Delivery_inv = "أمر تسليم"
            ElseIf ComboBox14.Text = "مباشر" Or ComboBox14.Text = "Direct" Then
                Delivery_inv = "مباشر"
            End If
            ' A delivery order needs the customer's mobile number in TextBox12.
            If Delivery_inv = "أمر تسليم" And TextBox12.Text = "" Then

                MsgBox("الرجاء ادخال رقم جوال الزبون", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            If ToolStripComboBox2.Text.Trim = "" Then
                MsgBox("الرجاء اختيار اسم الفرع أولاً", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' For a card sale with a non-zero Label92, the save goes on only when msg1_103 is 5
            ' and Label25 equals minus Label92. For example, Label25 150 with Label92 -150 passes,
            ' copies 150 into TextBox6 and zeroes Label92, which also lets the later balance check
            ' pass. Label92 -100 blocks the save.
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
            ' The customer must exist in treetable with cchek '1'. Note that the query uses the
            ' untrimmed TextBox2 text, while the test above trims it. If the name is not found,
            ' any answer but Yes sets clos1 to "1" and stops; Yes goes on with the unmatched name.
            If TextBox2.Text.Trim <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then

                    If MessageBox.Show("الرجاء التحقق من اسم حساب الزبون؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then

                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        clos1 = "1"
                        Exit Sub
                    End If
                End If
            End If


            ' A delivery order needs bas249 to be set and to exist in treetable. The message
            ' language follows close_lan. When close_lan is not "1", "2" or "3", no message is
            ' shown and the handler does not stop here.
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
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", bas249)
                    data_set2 = New DataSet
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

            ' Stock-limit checks run only while tajahl is "0". In each block, the lists and the
            ' amok flags are cleared before the Mat_limit calls and read after them. Mode 1 goes
            ' with ListView3 and amok, and mode 2 goes with ListView2 and amok1.
            If tajahl = "0" Then
                If bas29 = "1" Then
                    ListView2.Items.Clear()
                    ListView3.Items.Clear()
                    amok = "0"
                    If add_fa = "0" Then
                        For ty = 0 To cr11

                            Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1, DataGridView1.Rows(ty).Cells("Column11").Value)


                        Next
                        ' Every row the checks left in ListView3 and ListView2 is ticked. Errors
                        ' while ticking are ignored.
                        Try
                            If ListBox3.Items.Count >= 0 Then


                                For pp As Integer = 0 To ListView3.Items.Count - 1
                                    ListView3.Items(pp).Checked = True

                                Next

                            End If
                            If ListBox2.Items.Count >= 0 Then


                                For pp As Integer = 0 To ListView2.Items.Count - 1
                                    ListView2.Items(pp).Checked = True

                                Next

                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    ' A mode-1 hit shows ListView3 inside GroupBox22, sets clos1 to "1" and stops
                    ' the save.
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
                ' With bas31 "1", the mode-2 check runs. The rows it leaves are ticked, and amok1
                ' decides whether the save stops.
                If bas31 = "1" Then

                    ListView2.Items.Clear()
                    amok1 = "0"
                    If add_fa = "0" Then
                        For ty = 0 To cr11
                            Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                    End If
                    Try
                        If ListView2.Items.Count - 1 >= 0 Then


                            For pp As Integer = 0 To ListView2.Items.Count - 1
                                ListView2.Items(pp).Checked = True

                            Next

                        End If
                    Catch ex As Exception

                    End Try
                    If amok1 = "1" Then

                        ' Button8 depends on bas417. With "" or "0", column 6 of each listed row
                        ' is scanned. Under "0", a zero value enables the button, and the first
                        ' negative value disables it and ends the scan. Under "", zeros change
                        ' nothing. Under "1", the button is always enabled.
                        If bas417 = "" Or bas417 = "0" Then

                            For Each item1 As ListViewItem In Me.ListView2.Items


                                ' The subitem text is converted to Decimal. Text that is not a
                                ' number throws, and the outer Catch reports it.
                                Dim v999 As Decimal = item1.SubItems.Item(6).Text
                                If bas417 = "0" And v999 = 0 Then

                                    Me.Button8.Enabled = True
                                ElseIf v999 < 0 Then
                                    Me.Button8.Enabled = False

                                    Exit For
                                End If
1001:
                            Next

                        End If
                        If bas417 = "1" Then

                            Me.Button8.Enabled = True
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
                    ' When bas31 is not "1" and bas417 is "" or "0", the mode-2 check still runs,
                    ' but the save stops only if ss becomes "n". With any other bas417, Button8 is
                    ' simply enabled.
                    If bas417 = "" Or bas417 = "0" Then

                        ListView2.Items.Clear()
                        amok1 = "0"
                        If add_fa = "0" Then
                            For ty = 0 To cr11
                                Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                            Next
                        End If
                        Try
                            If ListView2.Items.Count - 1 >= 0 Then


                                For pp As Integer = 0 To ListView2.Items.Count - 1
                                    ListView2.Items(pp).Checked = True

                                Next

                            End If
                        Catch ex As Exception

                        End Try
                        If amok1 = "1" Then

                            Dim ss As String

                            For Each item1 As ListViewItem In Me.ListView2.Items


                                ' With bas31 "0", a negative column-6 value sets ss to "n". Each
                                ' branch tests for "n" first, so once set, ss never changes again
                                ' in this loop.
                                Dim v999 As Decimal = item1.SubItems.Item(6).Text
                                If bas31 = "1" And v999 = 0 Then

                                    If ss = "n" Then
                                    Else
                                        ss = y
                                    End If
                                ElseIf bas31 = "0" And v999 = 0 Then
                                    If ss = "n" Then
                                    Else
                                        ss = y
                                    End If
                                ElseIf bas31 = "0" And v999 < 0 Then

                                    If ss = "n" Then
                                    Else
                                        ss = "n"
                                    End If
                                End If
1002:
                            Next
                            ' The blocking list is shown in GroupBox22. Button8 is disabled only
                            ' when bas417 is "0".
                            If ss = "n" Then
                                ListView3.Visible = False
                                ListView2.Visible = True
                                ListView2.BringToFront()
                                GroupBox22.Visible = True
                                GroupBox22.BringToFront()
                                clos1 = "1"
                                If bas417 = "0" Then
                                    Me.Button8.Enabled = False
                                End If
                                Exit Sub

                            End If
                        End If
                    Else
                        Me.Button8.Enabled = True
                    End If

                End If

            End If


            ' creditt runs with the trimmed customer name before depdt and cepdt are compared.
            ' When TextBox2 is empty, it is not called and both values stay as they were.
            If TextBox2.Text <> "" Then

                creditt("treetable", TextBox2.Text.Trim)

            End If
            ' The limit check counts equality as exceeding. With depdt 1000, TextBox17 400 and
            ' Label29 600, the sum 1000 >= 1000 triggers it. If bas577 is "1", OK overrides the
            ' warning; otherwise the save is refused.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If bas577 = "1" Then


                        If (MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & depdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                                       MessageBoxButtons.OKCancel,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                            Windows.Forms.DialogResult.OK Then

                            Exit Sub
                        End If
                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & depdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If
            ' This limit uses the difference instead of the sum. With Label29 900, TextBox17 100
            ' and cepdt 800, 900 - 100 = 800 >= 800 triggers it, with the same bas577 override
            ' rule.
            If cepdt > 0 Then
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If bas577 = "1" Then
                        If (MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & cepdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                                       MessageBoxButtons.OKCancel,
                                       MessageBoxIcon.Information,
                                       MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                            Windows.Forms.DialogResult.OK Then

                            Exit Sub
                        End If

                    Else
                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & cepdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
            End If
            ' The due date is the invoice date plus the TextBox4 days. A blank or non-numeric
            ' entry gives 0, so the due date equals the invoice date.
            d_t = Val(TextBox4.Text.Trim)
            det3.Value = DateTimePicker1.Value.AddDays(d_t)
            datese_ne = Format(det3.Value, "yyyy/MM/dd")
            ' The payment type fills the Arabic and English kind names, the code (i1, i2 or i18)
            ' and the short labels. A value that matches none of these keeps the values from
            ' before.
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
            ' close_lan "1" and "3" share the Arabic texts, and "2" uses English. When snscub is
            ' "1", decl adds the invoice number and the TextBox7 document number to the TextBox3
            ' text.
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
            ' The price type is stored as an Arabic and English pair, whichever language the combo
            ' shows. Unmatched text keeps the previous pair.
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

            ' For a new card invoice with saveeee "1", Label92 must be zero, meaning the payments
            ' add up to the invoice amount. Each non-zero payment in TextBox22, 25 or 27 needs its
            ' card type, and a cash remainder in TextBox29 needs an account in ComboBox18. Each
            ' failure opens TabItem2 and stops the save.
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                If add_fa = "0" Then
                    If saveeee = "1" Then
                        If Val(Label92.Text) <> 0 Then
                            MsgBox("لا يمكن حفظ الفاتورة لان مجموع الدفعات لا تساوي القيمة المطلوبة للفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Me.TabControl1.SelectedTab = TabItem2
                            Exit Sub
                        End If
                    End If
                End If
                If Val(TextBox22.Text.Trim) > 0 And ComboBox12.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الاولى", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Me.TabControl1.SelectedTab = TabItem2
                    ComboBox12.Select()
                    ComboBox12.Focus()
                    Exit Sub
                End If

                If Val(TextBox25.Text.Trim) > 0 And ComboBox16.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثانية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Me.TabControl1.SelectedTab = TabItem2
                    ComboBox16.Select()
                    ComboBox16.Focus()
                    Exit Sub
                End If

                If Val(TextBox27.Text.Trim) > 0 And ComboBox17.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثالثة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Me.TabControl1.SelectedTab = TabItem2
                    ComboBox17.Select()
                    ComboBox17.Focus()
                    Exit Sub
                End If

                If Val(TextBox29.Text.Trim) > 0 And ComboBox18.Text.Trim = "" Then
                    MsgBox("الرجاء تحديد حساب الباقي النقدي لعملية السداد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Me.TabControl1.SelectedTab = TabItem2
                    ComboBox18.Select()
                    ComboBox18.Focus()
                    Exit Sub
                End If
            End If


            ' New-invoice path. The confirmation prompt appears only when bas25 is "1" and tajahl
            ' is "0".
            If add_fa = "0" Then
                If bas25 = "1" And tajahl = "0" Then
                    If (MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه",
                                       MessageBoxButtons.OKCancel,
                                       MessageBoxIcon.Information,
                                      MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                        Windows.Forms.DialogResult.OK Then

                        Exit Sub
                    End If
                End If

                ' The duplicate check is skipped when msg1_103 is 5. Otherwise, a bill2 row with
                ' the same document number shows the bnumber of the last such row, and OK lets the
                ' save go on anyway.
                If msg1_103 <> 5 Then
                    If TextBox7.Text.Trim <> "" Then

                        strSQL26 = "select * from bill2 where scubnum = @scubnum"
                        data_adapter26 = New SqlDataAdapter(strSQL26, CSUD)
                        data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                        data_set26 = New DataSet
                        data_adapter26.Fill(data_set26)
                        kk26 = data_set26.Tables(0).Rows.Count - 1
                        If kk26 >= 0 Then
                            data_row26 = data_set26.Tables(0).Rows(kk26)
                            If (MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه",
                                       MessageBoxButtons.OKCancel,
                                       MessageBoxIcon.Information,
                                      MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                                Windows.Forms.DialogResult.OK Then

                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' After Sa, bas26 5 calls ToolStripButton14_Click and 6 calls
                ' ToolStripSplitButton3_ButtonClick, while 1, 2 and 4 add nothing.
                ' ToolStripButton1_Click runs in every case, then Form76 is brought to the front.
                Call Sa()
                If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then


                ElseIf bas26 = 5 Then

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

                ' With bas649 "1", an edit may not change the branch: both branch combos must
                ' still equal branch_A and branch_e.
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
                ' The edit confirmation appears only when bas25 is "1", tajahl is "0" and msg1_103
                ' is 1. Its language follows close_lan.
                If bas25 = "1" And tajahl = "0" Then
                    If msg1_103 = 1 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            If (MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه",
                                           MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                          MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                                Windows.Forms.DialogResult.OK Then

                                Exit Sub
                            End If
                        ElseIf close_lan = "2" Then


                            If (MessageBox.Show("Are you sure you want to modify this bill", "Warning",
                                           MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                              MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                                Windows.Forms.DialogResult.OK Then

                                Exit Sub
                            End If
                        End If
                    End If
                End If

                ' Editing a cash invoice with save11 "0" and depk 1 or 2 opens Panel2 instead of
                ' updating. Label102 is Label99 minus TextBox16. The panel is centred on the form:
                ' with form height 600 and panel height 200, Top is 200. dkyf becomes "1" and the
                ' handler returns without calling Upd.
                If (save11 = "0" And ComboBox1.Text = "نقدي" Or save11 = "0" And ComboBox1.Text = "Cash") Then
                    If depk = 1 Or depk = 2 Then

                        TextBox23.Text = TextBox7.Text.Trim
                        Label99.Text = TextBox17.Text.Trim
                        Label102.Text = Label99.Text - TextBox16.Text.Trim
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
                ' An invoice that has a drarador35 row for its number, fff1 and fff2 cannot be
                ' edited. The number goes through Val before CStr, so "0012" is matched as "12".
                strsql15 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 order by taa01"
                data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(now_number_bill)))
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa02", CStr(fff1))
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa03", CStr(fff2))
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1
                If kk15 >= 0 Then

                    MsgBox("لا يمكن تعديل فاتورة مبيعات لها فاتورة تسليم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' Only usellu = 1 may edit the invoice.
                If usellu <> 1 Then

                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' Here a document number already used by this same invoice is allowed. The two
                ' invoice numbers are compared through Val, so "0012" and "12" count as the same.
                If TextBox7.Text.Trim <> "" Then

                    strSQL26 = "select * from bill2 where scubnum = @scubnum"
                    data_adapter26 = New SqlDataAdapter(strSQL26, CSUD)
                    data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                    data_set26 = New DataSet
                    data_adapter26.Fill(data_set26)
                    kk26 = data_set26.Tables(0).Rows.Count - 1
                    If kk26 >= 0 Then
                        data_row26 = data_set26.Tables(0).Rows(kk26)
                        If Val(data_row26("bnumber")) <> Val(now_number_bill) Then
                            If (MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه",
                                           MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                          MessageBoxDefaultButton.Button1, (MessageBoxOptions.RightAlign))) <>
                                Windows.Forms.DialogResult.OK Then

                                Exit Sub
                            End If

                        End If
                    End If
                End If
                ' After Upd, tajahl and dkyf return to "0". The success message appears only when
                ' bas25 is "1" and msg1_103 is 1. Any close_lan other than "1" or "3" gets the
                ' English text.
                Upd()
                tajahl = "0"
                dkyf = "0"
                If bas25 = "1" Then
                    ProgressBar1.Value = 100
                    If msg1_103 = 1 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Else
                            MsgBox("Editing Completed Successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                    End If
                End If
                ' On the edit path, only bas26 5 adds an action; value 6 does nothing here, unlike
                ' the new-invoice path.
                If msg1_103 = 1 Then
                    If bas26 = "1" Or bas26 = 2 Or bas26 = 4 Then


                    ElseIf bas26 = 5 Then

                        ToolStripButton14_Click(sender, e)
                    End If

                End If
                ' Every edit that reaches this point finishes by running ToolStripTextBox1_Leave.
                ToolStripTextBox1_Leave(sender, e)
            End If
            ' These resets happen only on a path that reaches the end. An early Exit Sub skips
            ' them, so clos1 can stay "1" and tajahl keeps its value for the next run.
            tajahl = "0"
            ProgressBar1.Value = 0
            clos1 = "0"
        Catch ex As Exception
            ' The exception message is shown with a fixed caption, and the handler ends without
            ' saving anything further.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally

            ProgressBar1.Value = 0
        End Try

    End Sub

End Class
