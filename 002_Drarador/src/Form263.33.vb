' Runs an invoice save or edit when Process2 exits. It first validates the grid rows, cost centre,
' prices, customer, delivery account, stock limits, credit limits and card payments. It then fills
' module-level values such as dates, times, KIND_*, PRICE_*, name25 to name31 and decl. Finally it
' calls Sa for a new invoice (add_fa "0") or Upd for an edit (add_fa "1"), followed by toolbar
' handlers chosen by bas26. A failed check shows a message, sometimes raises a group box or panel,
' and leaves with Exit Sub. Any exception inside the Try is shown in a message box, and Finally
' always zeroes ProgressBar1, early exits included.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.Data.Common

Imports System.Math
Imports System.Threading.Thread
Imports System.Media
Imports Drarador.Form1

Imports CrystalDecisions.CrystalReports.Engine


Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Form263
    Inherits Form

    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process2.Exited

        ' m33 is set only in the bas31 / bas417 stock check further down; a value of "n" there
        ' stops the save and shows ListView2.
        Dim m33 As String

        Try


            ' In demo mode c_dem is called with "bill2"; when tajw is then "d", GroupBox23 is
            ' raised, the listed toolbar buttons and menu items are disabled, and nothing is
            ' saved.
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

            ' An empty TextBox8 is written back as "0" before any of the checks run.
            If TextBox8.Text.Trim = "" Then

                TextBox8.Text = "0"

            End If

            ' EndEdit commits a cell still being edited, so the loops below see its typed value
            ' rather than the old one. From here on cr11 is used as the index of the last grid
            ' row.
            DataGridView1.EndEdit()
            Lap_datagridveiw1()

            ' Every row from 0 to cr11 needs a Column3 quantity above zero. Val reads blank or
            ' non-numeric text as 0, so a quantity of "abc" blocks the save just like 0 or -1. The
            ' message names the first failing row by its Column2 and Column1 values.
            For k = "0" To cr11

                If Val(DataGridView1.Rows(k).Cells("Column3").Value) <= 0 Then

                    MsgBox(" لايمكن حفظ الفاتورة بسبب كمية المادة " & DataGridView1.Rows(k).Cells("Column2").Value & " " &
                           DataGridView1.Rows(k).Cells("Column1").Value,
             MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If

            Next


            ' A negative cr11 means there are no rows (the loop above did not run), so the save
            ' ends without a message.
            If cr11 < 0 Then

                Exit Sub

            End If

            ' A cost centre typed in ComboBox19 is looked up in mklfa with mklfa8 = 0. Any match
            ' is refused with a message asking for a sub cost centre. Mklfa is called only when
            ' the name is non-empty and has no such match.
            If ComboBox19.Text.Trim <> "" Then
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 0 Then


                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                    Exit Sub


                End If
                Call Mklfa()
            End If

            ' bas255 decides where the cost centre goes: "1" fills d_mklfa only, "2" fills C_mklfa
            ' only, and "3" fills both. Any other value leaves both as they were.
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

            ' Both dates are formatted as "yyyy/MM/dd", with zero-padded month and day.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese4 = Format(DateTimePicker4.Value, "yyyy/MM/dd")

            ' For_time is called once per picker and Tdatet is read straight after each call.
            ' DateTimePicker3 therefore ends up in tt_time1 and DateTimePicker2 in tt_time.
            ' Reading Tdatet only after the second call would give both the same time.
            m400 = DateTimePicker3.Value.Minute
            h400 = DateTimePicker3.Value.Hour
            For_time(h400, m400)
            tt_time1 = Tdatet

            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet
            ListView6.Items.Clear()


            ' When bas714 is not "1", each row whose Column9 price is below a positive Column27
            ' limit is listed in ListView6. A limit of 0 or less turns the check off for that row.
            ' For example, a limit of 10 and a price of 8 is listed with a difference of -2. If
            ' any row is listed, GroupBox1 is raised and the save stops.
            shooo_103 = "0"
            For k = "0" To cr11


                p_sel_103 = Val(DataGridView1.Rows(k).Cells("Column9").Value)

                p_sellimt_103 = Val(DataGridView1.Rows(k).Cells("Column27").Value)

                If bas714 <> "1" And p_sel_103 < p_sellimt_103 And p_sellimt_103 > 0 Then


                    item = ListView6.Items.Add(DataGridView1.Rows(k).Cells("Column1").Value)

                    item.SubItems.Add(DataGridView1.Rows(k).Cells("Column2").Value)
                    item.SubItems.Add(DataGridView1.Rows(k).Cells("Column27").Value).ForeColor = Color.DarkGreen
                    item.SubItems.Add(DataGridView1.Rows(k).Cells("Column9").Value).ForeColor = Color.Blue
                    ' The difference uses the raw cell values, Column9 minus Column27, so it is
                    ' negative for a price below the limit.
                    item.SubItems.Add(DataGridView1.Rows(k).Cells("Column9").Value - DataGridView1.Rows(k).Cells("Column27").Value).ForeColor = Color.Red

                    ' Turning off UseItemStyleForSubItems is what lets each sub-item keep the
                    ' ForeColor set on it above.
                    item.UseItemStyleForSubItems = False
                    shooo_103 = "1"

                End If


            Next



            If shooo_103 = "1" Then

                GroupBox1.Visible = True
                GroupBox1.BringToFront()
                Exit Sub

            End If




            ' And binds tighter than Or, so this reads as an empty TextBox2 with either the Arabic
            ' or the English credit caption. The box offers only OK, so the branch always focuses
            ' TextBox2 and stops.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or
                TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then

                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = DialogResult.OK Then

                    TextBox2.Focus()
                    Exit Sub

                End If

            End If


            ' Both captions map to the Arabic value of Delivery_inv, so later tests compare only
            ' against Arabic. Any other text leaves Delivery_inv unchanged from its earlier value.
            If ComboBox14.Text = "أمر تسليم" Or ComboBox14.Text = "Order Delivery" Then

                Delivery_inv = "أمر تسليم"

            ElseIf ComboBox14.Text = "مباشر" Or ComboBox14.Text = "Direct" Then


                Delivery_inv = "مباشر"

            End If

            ' Delivery-order invoices require TextBox12, which the message calls the customer's
            ' mobile number. The test is not trimmed, so only an exactly empty box is refused.
            If Delivery_inv = "أمر تسليم" And TextBox12.Text = "" Then

                MsgBox("الرجاء ادخال رقم جوال الزبون",
MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub

            End If

            ' A branch must be chosen in ToolStripComboBox2 before anything is saved.
            If ToolStripComboBox2.Text.Trim = "" Then

                MsgBox("الرجاء اختيار اسم الفرع أولاً",
            MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


                Exit Sub

            End If

            ' With the card caption, Arabic or English, a non-zero Label92 blocks the save unless
            ' msg1_103 is 5.
            If Val(Label92.Text.Trim) <> 0 And (ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card") Then

                If msg1_103 = 5 Then

                Else
                    MsgBox("لا يمكن حفظ الفاتورة لأن مبلغ السداد مختلف عن رصيد الفاتورة",
MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If


            End If
            ' A non-empty customer name must match a treetable row with cchek '1'. If it does not,
            ' answering Yes continues with the name as typed. Any other answer selects TextBox2,
            ' sets clos1 to "1" and stops.
            If TextBox2.Text.Trim <> "" Then


                strSQL1 = "select * from treetable where acom = @acom and cchek = '1' order by aname asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet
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

            ' Delivery orders need bas249 to name an existing treetable account; this lookup has
            ' no cchek filter. The message language follows close_lan ("1" or "3" Arabic, "2"
            ' English). With any other close_lan no message is shown and the save goes on.
            If Delivery_inv = "أمر تسليم" Then

                If bas249 = "" Then

                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب بضاعة التسليم في واجهة خيارات الفواتير",
                               MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub

                    ElseIf close_lan = "2" Then
                        MsgBox("Please check your account goods delivery and invoices options interface",
                               MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        Exit Sub

                    End If

                Else
                    strSQL1 = "select * from treetable where acom = @acom order by aname asc"
                    data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", bas249)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1

                    If kk2 < 0 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("الرجاء التحقق من حساب بضاعة التسليم في واجهة خيارات الفواتير",
                                   MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub

                        ElseIf close_lan = "2" Then
                            MsgBox("Please check your account goods delivery and invoices options interface",
                                   MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            Exit Sub

                        End If
                    End If

                End If
            End If


            ' The stock-limit checks run only when tajahl is "0". tajahl is set back to "0" at the
            ' end of a run that gets through the checks.
            If tajahl = "0" Then
                ' With bas29 "1", Mat_limit is called in mode 1 for every row, passing Column1,
                ' the quantity, Column4, datese and Column11. This happens only for a new invoice.
                ' If amok is then "1", ListView3 is shown inside GroupBox22 and the save stops.
                If bas29 = "1" Then


                    ListView2.Items.Clear()
                    ListView3.Items.Clear()
                    amok = "0"

                    If add_fa = "0" Then

                        For ty = "0" To cr11
                            Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value),
                                           DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next
                        ' Any exception while pre-checking the list items is swallowed, so a
                        ' listing error never stops the save.
                        Try
                            If ListBox3.Items.Count >= 0 Then
                                For i As Integer = 0 To ListView3.Items.Count - 1
                                    ListView3.Items(i).Checked = True
                                Next
                            End If
                            If ListBox2.Items.Count >= 0 Then
                                For i As Integer = 0 To ListView2.Items.Count - 1
                                    ListView2.Items(i).Checked = True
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

                    ElseIf amok = "0" Then
                    End If


                End If
                ' With bas31 "1", the same rows go through Mat_limit in mode 2. Only ListView2 is
                ' cleared, so ListView3 keeps whatever the mode 1 pass put there.
                If bas31 = "1" Then



                    ListView2.Items.Clear()

                    amok1 = "0"
                    If add_fa = "0" Then

                        For ty = "0" To cr11
                            Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value),
                                           DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                        Next

                    End If

                    ' Every ListView2 item is pre-checked; exceptions here are swallowed as well.
                    Try
                        If ListView2.Items.Count - 1 >= 0 Then
                            For i As Integer = 0 To ListView2.Items.Count - 1
                                ListView2.Items(i).Checked = True
                            Next
                        End If
                    Catch ex As Exception
                    End Try

                    ' When amok1 is "1", Button8 is set and ListView2 is shown; the save always
                    ' stops in this case. With bas417 "1", Button8 is simply enabled. With "" or
                    ' "0", sub-item 6 of each item decides: a negative value disables Button8 and
                    ' ends the walk, and a zero enables it only when bas417 is "0".
                    If amok1 = "1" Then

                        If bas417 = "" Or bas417 = "0" Then

                            For Each lv As ListViewItem In ListView2.Items
                                ' Sub-item 6 is converted to Decimal implicitly. Non-numeric text
                                ' throws, and the outer Catch reports it.
                                Dim yy As Decimal = lv.SubItems(6).Text
                                If bas417 = "0" And yy = 0 Then
                                    Button8.Enabled = True
                                ElseIf yy < 0 Then
                                    Button8.Enabled = False
                                    ' With values 0 then -3 and bas417 "0", the first enables
                                    ' Button8 and the second disables it. Button8 therefore ends
                                    ' disabled.
                                    Exit For

                                End If

                            Next


                        ElseIf bas417 = "1" Then

                            Button8.Enabled = True

                        End If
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

                    ' When bas31 is not "1", the mode 2 check runs only for bas417 "" or "0". Any
                    ' other bas417 just enables Button8 at the Else below.
                    If bas417 = "" Or bas417 = "0" Then


                        ListView2.Items.Clear()

                        amok1 = "0"
                        If add_fa = "0" Then

                            For ty = "0" To cr11
                                Call Mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value),
                                               DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2, DataGridView1.Rows(ty).Cells("Column11").Value)
                            Next
                        End If

                        Try
                            If ListView2.Items.Count - 1 >= 0 Then
                                For i As Integer = 0 To ListView2.Items.Count - 1
                                    ListView2.Items(i).Checked = True
                                Next
                            End If

                        Catch ex As Exception

                        End Try

                        ' Only a negative sub-item 6 with bas31 "0" sets m33 to "n". The other
                        ' branches leave an existing "n" alone, so a single negative row is enough
                        ' to stop the save.
                        If amok1 = "1" Then

                            For Each lv As ListViewItem In ListView2.Items
                                Dim yy As Decimal = lv.SubItems(6).Text
                                If bas31 = "1" And yy = 0 Then

                                    If m33 <> "n" Then
                                        m33 = y
                                    End If
                                ElseIf bas31 = "0" And yy = 0 Then
                                    If m33 <> "n" Then
                                        m33 = y
                                    End If

                                ElseIf bas31 = "0" And yy < 0 Then

                                    If m33 <> "n" Then
                                        m33 = "n"
                                    End If
                                End If

                            Next
                            If m33 = "n" Then
                                ListView3.Visible = False
                                ListView2.Visible = True
                                ListView2.BringToFront()
                                GroupBox22.Visible = True
                                GroupBox22.BringToFront()
                                clos1 = "1"
                                ' Button8 is disabled only for bas417 "0"; with "" it keeps its
                                ' current state.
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


            ' creditt is called with the trimmed customer name. depdt and cepdt are read next as
            ' limits, and a value of 0 or less skips each check.
            If TextBox2.Text <> "" Then


                Call creditt("treetable", TextBox2.Text.Trim)


            End If

            If depdt > 0 Then


                ' The check fires when TextBox17 plus Label29 reaches depdt. For example, with
                ' depdt 1000, TextBox17 400 and Label29 600, the sum 1000 reaches the limit. With
                ' bas577 "1" the user may choose OK to carry on; otherwise the save is refused.
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then

                    If bas577 = "1" Then


                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & depdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                                           MessageBoxButtons.OKCancel, MessageBoxIcon.Information,
                                           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub

                        End If

                    Else



                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & depdt,
                              MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Exit Sub


                    End If

                End If
            End If

            If cepdt > 0 Then
                ' This check uses Label29 minus TextBox17. For example, with cepdt 500, Label29
                ' 900 and TextBox17 300, the difference is 600, which is at least 500, so it
                ' fires. The override rule through bas577 is the same as above.
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then

                    If bas577 = "1" Then


                        If MessageBox.Show("لقد تجاوزت الاعتماد المخصص بمبلغ " & cepdt & " المحدد لهذا العميل هل تريد التجاهل والمتابعة", "تنبيه",
                                           MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk,
                                           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub

                        End If

                    Else



                        MsgBox("لا يمكن حفظ فاتورة لهذا العميل بسبب تجاوزه الحد الاتماني المسموح بمبلغ " & cepdt,
                              MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Exit Sub


                    End If

                End If
            End If
            ' The due date is DateTimePicker1 plus TextBox4 days. It is kept in det3 and formatted
            ' like datese. An empty TextBox4 gives 0 days, the invoice date itself.
            d_t = Val(TextBox4.Text.Trim)

            det3.Value = DateTimePicker1.Value.AddDays(d_t)

            datese_ne = Format(det3.Value, "yyyy/MM/dd")


            ' Either language caption sets both the Arabic and English kind names together with
            ' the KIND_R code (i1, i2 or i18). An unmatched caption keeps the previous values.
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


            ' close_lan "1" and "3" set identical Arabic texts, and "2" sets English. When snscub
            ' is 1, decl adds the invoice number and the TextBox7 document number to TextBox3. For
            ' example, "Sale", 15 and "A7" give "Sale Invoice number 15 Bonds number A7" in
            ' English.
            If close_lan = "1" Then

                name25 = "فاتورة مبيعات"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"

                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"

                name31 = "تسديد قيمة فاتورة بطاقة بنكية"

                If snscub = 1 Then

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


                If snscub = 1 Then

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


                If snscub = 1 Then

                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " المستند " & TextBox7.Text.Trim


                Else
                    decl = TextBox3.Text.Trim


                End If

            End If


            ' Either language caption fills both PRICE_A and PRICE_E. Captions must match exactly,
            ' including the Arabic last-customer-price caption with no space. Unmatched text
            ' leaves the previous values.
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


            ' This block runs only for the card caption, Arabic or English. The balance check at
            ' 725 applies only to new invoices with saveeee "1".
            If ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then

                If add_fa = "0" Then

                    If saveeee = "1" Then

                        If Val(Label92.Text) <> 0 Then

                            MsgBox("لا يمكن حفظ الفاتورة لان مجموع الدفعات لا تساوي القيمة المطلوبة للفاتورة",
                                   MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


                            TabControl1.SelectedTab = TabItem2
                            Exit Sub

                        End If


                    End If
                End If



                ' These card checks run for new and edited invoices alike. A positive amount in
                ' TextBox22, TextBox25 or TextBox27 needs a card type in ComboBox12, ComboBox16 or
                ' ComboBox17 respectively. A positive TextBox29 needs the cash-change account in
                ' ComboBox18. Each failure switches to TabItem2 and focuses the missing combo.
                If Val(TextBox22.Text.Trim) > 0 And ComboBox12.Text.Trim = "" Then

                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الاولى",
                           MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2

                    ComboBox12.Select()
                    ComboBox12.Focus()

                    Exit Sub

                End If

                If Val(TextBox25.Text.Trim) > 0 And ComboBox16.Text.Trim = "" Then

                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثانية",
                           MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2

                    ComboBox16.Select()
                    ComboBox16.Focus()

                    Exit Sub

                End If
                If Val(TextBox27.Text.Trim) > 0 And ComboBox17.Text.Trim = "" Then

                    MsgBox("الرجاء تحديد نوع بطاقة الدفع الثالثة",
                           MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2

                    ComboBox17.Select()
                    ComboBox17.Focus()

                    Exit Sub

                End If
                If Val(TextBox29.Text.Trim) > 0 And ComboBox18.Text.Trim = "" Then

                    MsgBox("الرجاء تحديد حساب الباقي النقدي لعملية السداد",
                      MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TabControl1.SelectedTab = TabItem2

                    ComboBox18.Select()
                    ComboBox18.Focus()
                    Exit Sub

                End If

            End If

            ' New invoice path. A confirmation is asked for only when tajahl is "0" and bas25 is
            ' "1".
            If add_fa = "0" Then


                If tajahl = "0" Then

                    If bas25 = "1" Then


                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Information,
                                           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <>
                                                                                                            Windows.Forms.DialogResult.OK _
                                                                                                            Then Exit Sub


                    End If

                End If

                ' Unless msg1_103 is 5, a TextBox7 document number already in bill2.scubnum is
                ' reported with the bnumber of the last matching row. Choosing OK still saves, so
                ' duplicate numbers are allowed after confirmation.
                If msg1_103 <> 5 Then
                    If TextBox7.Text.Trim <> "" Then


                        strSQL26 = "select * from bill2 where scubnum = @scubnum"
                        data_adapter26 = New SqlClient.SqlDataAdapter(strSQL26, CSUD)
                        data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                        data_set26 = New DataSet
                        data_adapter26.Fill(data_set26)
                        kk26 = data_set26.Tables(0).Rows.Count - 1

                        If kk26 >= 0 Then
                            data_row26 = data_set26.Tables(0).Rows(kk26)

                            If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه", MessageBoxButtons.OKCancel,
                                               MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then

                                Exit Sub

                            End If

                        End If



                    End If

                End If

                ' After Sa, bas26 picks a follow-up handler, called directly with this handler's
                ' sender and e: "1", "2" or "4" runs ToolStripButton13_Click, "5" or "7" runs
                ' ToolStripButton14_Click, and "6" runs ToolStripSplitButton3_ButtonClick. Any
                ' other value runs none of them.
                Call Sa() 'saving BILL

                If bas26 = "1" Or bas26 = "2" Or bas26 = "4" Then

                    ToolStripButton13_Click(sender, e)

                ElseIf bas26 = "5" Or bas26 = "7" Then

                    ToolStripButton14_Click(sender, e)

                ElseIf bas26 = "6" Then
                    ToolStripSplitButton3_ButtonClick(sender, e)

                End If
                ' ToolStripButton1_Click runs after every new save whatever bas26 is, and Form76
                ' is then brought to the front.
                Call ToolStripButton1_Click(sender, e)

                If bas25 = "1" Then
                    ProgressBar1.Value = 100


                End If
                Form76.Activate()
                Form76.BringToFront()


            ElseIf add_fa = "1" Then
                ' Edit path. With bas649 "1", the branch cannot change: ToolStripComboBox2 must
                ' still equal branch_A and ToolStripComboBox4 must still equal branch_e.
                If bas649 = "1" Then
                    If ToolStripComboBox2.Text.Trim <> branch_A Then
                        MsgBox("عذرا لا يمكن تعديل فرع الفاتورة",
                               MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Exit Sub
                    ElseIf ToolStripComboBox4.Text.Trim <> branch_e Then


                        MsgBox("عذرا لا يمكن تعديل فرع الفاتورة",
                               MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")


                        Exit Sub
                    End If
                End If


                If tajahl = "0" Then

                    If bas25 = "1" Then

                        ' The edit confirmation appears only when tajahl is "0", bas25 is "1" and
                        ' msg1_103 is 1. A close_lan other than "1", "2" or "3" skips it.
                        If msg1_103 = 1 Then

                            If close_lan = "1" Or close_lan = "3" Then

                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel,
                                                   MessageBoxIcon.Information,
                                                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <>
                                                                                                                    Windows.Forms.DialogResult.
                                                                                                                    OK _
                                                                                                                    Then Exit Sub

                            ElseIf close_lan = "2" Then

                                If MessageBox.Show("Are you sure you want to modify this bill", "Warning", MessageBoxButtons.OKCancel,
                                                   MessageBoxIcon.Information,
                                                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <>
                                                                                                                    Windows.Forms.DialogResult.
                                                                                                                    OK _
                                                                                                                    Then Exit Sub


                            End If

                        End If

                    End If

                End If


                ' And binds tighter than Or, so this means save11 "0" with either cash caption.
                ' With depk "1" or "2", Panel2 opens instead of saving. Label102 shows Label99
                ' minus TextBox16; for example, 250 and 200 give 50.
                If save11 = "0" And ComboBox1.Text = "نقدي" Or save11 = "0" And ComboBox1.Text = "Cash" Then

                    If depk = "1" Or depk = "2" Then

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
                        ' Centring example: a form 600 high and a panel 200 high give Top = 300 -
                        ' 100 = 200.
                        Panel2.Top = Me.Height / 2 - Panel2.Height / 2
                        Panel2.Left = Me.Width / 2 - Panel2.Width / 2
                        Panel2.Select()

                        TextBox16.Focus()

                        ' dkyf is left at "1" when the method stops here. It is reset to "0" only
                        ' after Upd succeeds.
                        dkyf = "1"

                        Exit Sub

                    End If

                End If

                ' Val followed by CStr normalises the invoice number, so "007" is searched as "7".
                ' Appending "" turns a Nothing fff1 or fff2 into an empty string, so the
                ' parameters are never null. Any matching drarador35 row blocks the edit.
                strsql15 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 order by taa01"

                data_adapter15 = New SqlClient.SqlDataAdapter(strsql15, CSUD)
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(now_number_bill)))
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa02", fff1 & "")
                data_adapter15.SelectCommand.Parameters.AddWithValue("@taa03", fff2 & "")
                data_set15 = New DataSet
                data_adapter15.Fill(data_set15)
                kk15 = data_set15.Tables(0).Rows.Count - 1

                If kk15 >= 0 Then

                    MsgBox("لا يمكن تعديل فاتورة مبيعات لها فاتورة تسليم",
MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If


                ' Only usellu equal to 1 may edit; any other value is refused.
                If usellu <> 1 Then

                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة",
MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub

                End If


                ' On edit, a duplicate document number is reported only when it belongs to a
                ' different invoice. bnumber and now_number_bill are compared through Val, so
                ' "007" equals 7.
                If TextBox7.Text.Trim <> "" Then


                    strSQL26 = "select * from bill2 where scubnum = @scubnum"
                    data_adapter26 = New SqlClient.SqlDataAdapter(strSQL26, CSUD)
                    data_adapter26.SelectCommand.Parameters.AddWithValue("@scubnum", TextBox7.Text.Trim)
                    data_set26 = New DataSet
                    data_adapter26.Fill(data_set26)
                    kk26 = data_set26.Tables(0).Rows.Count - 1

                    If kk26 >= 0 Then
                        data_row26 = data_set26.Tables(0).Rows(kk26)

                        If Val(data_row26("bnumber")) <> Val(now_number_bill) Then

                            If MessageBox.Show("رقم المستند موجود مسبقا بالفاتورة رقم " & Val(data_row26("bnumber")), "تنبيه", MessageBoxButtons.OKCancel,
                                               MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If
                        End If
                    End If

                End If

                ' Upd writes the edit. tajahl and dkyf are then cleared, so the next run performs
                ' the stock checks and skips the Panel2 state.
                Call Upd()  'Editing BILL


                tajahl = "0"
                dkyf = "0"

                ' The success message needs bas25 "1" and msg1_103 1. It is Arabic for close_lan
                ' "1" or "3" and English for any other value.
                If bas25 = "1" Then
                    ProgressBar1.Value = 100

                    If msg1_103 = 1 Then


                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("تمت عملية التعديل بنجاح",
        MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                        Else
                            MsgBox("Editing Completed Successfully",
MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                    End If

                End If
                ' After an edit, follow-ups run only when msg1_103 is 1. "1", "2" or "4" runs
                ' ToolStripButton13_Click and "5" runs ToolStripButton14_Click; unlike the
                ' new-invoice path, "6" and "7" run nothing.
                If msg1_103 = 1 Then
                    If bas26 = "1" Or bas26 = "2" Or bas26 = "4" Then

                        ToolStripButton13_Click(sender, e)

                    ElseIf bas26 = "5" Then

                        ToolStripButton14_Click(sender, e)

                    End If
                End If

                ' ToolStripTextBox1_Leave is called directly with this handler's sender and e once
                ' the edit is done.
                ToolStripTextBox1_Leave(sender, e)

            End If

            ' These resets run only when the method gets through to the end. Early exits skip
            ' them, although Finally still zeroes ProgressBar1.
            tajahl = "0"
            ProgressBar1.Value = 0
            clos1 = "0"

        Catch ex As Exception

            ' Any exception from the queries, conversions or called methods ends the run here with
            ' its message; Finally still clears the progress bar.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally
            ProgressBar1.Value = 0

        End Try



    End Sub
End Class
