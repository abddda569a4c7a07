' Validates, saves and prints the sales invoice on Form37 when the Process2 component raises
' Exited. Control runs from top to bottom through a series of guards, any of which can end the
' handler early: a demo check, a stock check for unsaved invoices, payment-against-balance checks,
' a card-type check and permission checks. Between the guards it looks up the store names in
' stores1 through SqlDataAdapter and sets the sale kind, the language texts, the date, the time
' and four values passed through Modify_table. With boi "n" it calls saave and then prints
' receipts and tickets according to the bas fields and ListbX; with boi "o" it calls updatee.
' Form-level fields such as boi, Stattt and orderz carry state between runs, and this handler
' changes them so that a later run updates the saved invoice instead of saving it again.
Imports System.Data.SqlClient

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole body sits inside one Try, so any failure in the checks, the SQL lookup, saave,
    ''' updatee or a Print call lands in the single Catch at the bottom. An early Exit Sub leaves
    ''' the invoice unsaved, but values already assigned above that point stay changed, such as
    ''' TextBox22, TextBox2, stor_ar and stor_en.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process2.Exited
        ' Becomes True only after saave returns. This lets the Catch tell a failure after the
        ' invoice was stored, such as a printer error, from one that stopped the save itself.
        Dim saved_n As Boolean = False
        Try

            ' When demo1 = 1, c_dem("bill2") runs first and tajw is tested only after it. If tajw
            ' is "d", GroupBox23 is shown on top, Label34, Label36 and both menu items are
            ' disabled, and the handler leaves before any validation or save. Any other tajw value
            ' lets the save go on.
            If demo1 = 1 Then
                ' In demo mode c_dem is called on every run, whether or not the save is then
                ' blocked.
                c_dem("bill2")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    Label34.Enabled = False
                    Label36.Enabled = False
                    ToolStripMenuItem2.Enabled = False
                    ToolStripMenuItem3.Enabled = False
                    Exit Sub
                End If

            End If

            ' Runs before the checks below read the grid. It runs again after
            ' DataGridView1.EndEdit further down, so the save works from the grid once any pending
            ' cell edit is committed.
            lap_datagridveiw1()

            ' Applies only when SwitchButton1 is on, which later selects a card sale unless the
            ' credit label applies. When all four amount boxes read as zero, Label13's value goes
            ' into TextBox22. Val returns 0 for blank or non-numeric text, so empty boxes count as
            ' zero. For example, Label13 "57.5" with all four boxes blank gives TextBox22 "57.5".
            ' A nonzero number in any one box leaves all four untouched.
            If (SwitchButton1.Value = True) AndAlso ((Val(TextBox22.Text.Trim) = 0) And (Val(TextBox25.Text.Trim) = 0) And (Val(TextBox27.Text.Trim) = 0) And (Val(TextBox29.Text.Trim) = 0)) Then
                TextBox22.Text = Val(Label13.Text)
            End If

            ' The stock check runs only for an invoice not yet saved (Stattt "N"; it becomes "S"
            ' after saave) and only when bas576 is "0". Rows 0 to cr11 inclusive are scanned, so
            ' cr11 is the last row index, and a value of -1 skips the loop entirely.
            If Stattt = "N" AndAlso bas576 = "0" Then

                'فحص الكمية
                For tt As Integer = 0 To cr11
                    If Val(DataGridView1.Rows(tt).Cells("Column3").Value) > Val(DataGridView1.Rows(tt).Cells("Column14").Value) Then
                        ' pp1 is joined directly to the file name, so it must end with a path
                        ' separator for this to name a file inside a folder. Background play
                        ' returns at once, so the message box appears while the sound is still
                        ' playing.
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        MsgBox(" لم يتم حفظ الفاتورة تحقق من كمية المادة     " & DataGridView1.Rows(tt).Cells("Column2").Value & "   في السطر   " & tt + 1 & "    لانها غير متوفرة      ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub
                    End If
                Next
            End If

            ' The empty Then branch means the payment checks below are skipped for credit sales
            ' (Label74 visible and showing "آجل"). They are also skipped for table, delivery and
            ' phone orders, whether ButtonX1 shows the Arabic or the English label.
            If (Label74.Text = "آجل" And Label74.Visible = True) OrElse ButtonX1.Text = "طاولة" OrElse ButtonX1.Text = "Table" OrElse ButtonX1.Text = "توصيل" OrElse ButtonX1.Text = "Delivery" OrElse ButtonX1.Text = "هاتف" OrElse ButtonX1.Text = "Phone" Then
            Else
                ' msg1_67 = 5 also skips all payment checks. Otherwise close_lan selects the
                ' Arabic ("1" or "3") or the English ("2") version of the same checks. Any other
                ' close_lan value runs no payment check at all.
                If msg1_67 = 5 Then
                Else
                    If close_lan = "1" Or close_lan = "3" Then
                        ' Here the no-payment prompt appears only when the bill total in Label3 is
                        ' above zero. Cancel puts focus back on TextBox5 and abandons the save. OK
                        ' goes on to the payment-versus-balance checks.
                        If (Val(TextBox5.Text.Trim) <= 0 And Val(Label3.Text.Trim) > 0) Then
                            If (MessageBox.Show("لا يوجد دفعة للزبون هل تريد المتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK) Then
                                TextBox5.Select()
                                TextBox5.Focus()
                                Exit Sub
                            End If
                        End If

                        ' Underpayment is refused for every sale kind that reaches this point,
                        ' including after the user accepts the no-payment prompt. For example,
                        ' with Label13 "25" and TextBox5 blank, OK leads here, 0 < 25, and the
                        ' save is refused. A zero payment therefore gets through only when Label13
                        ' reads 0 or less.
                        If Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim) Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("لم يتم حفظ الفاتورة الرجاء التحقق من دفعة الزبون لانها أصغر من رصيد الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            Exit Sub
                        End If
                        ' Overpayment is refused only when SwitchButton1 is on, that is for card
                        ' sales; a cash payment may exceed the balance. A card payment must
                        ' therefore equal Label13 exactly: 100 against 100 passes, while 99 or 101
                        ' is refused.
                        If Val(TextBox5.Text.Trim) > Val(Label13.Text.Trim) And SwitchButton1.Value = True Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("لم يتم حفظ الفاتورة الرجاء التحقق من دفعة الزبون لانها أكبر من رصيد الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        ' Unlike the Arabic branch, this prompt ignores Label3. It appears
                        ' whenever TextBox5 reads zero or less, even when the bill total is zero.
                        ' Cancel works as in the Arabic branch.
                        If (Val(TextBox5.Text.Trim) <= 0) Then
                            If (MessageBox.Show("No payment for customer Do you want to continue?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK) Then
                                TextBox5.Select()
                                TextBox5.Focus()
                                Exit Sub
                            End If
                        End If
                        ' Applies the same underpayment and card-overpayment rules as the Arabic
                        ' branch, with English messages.
                        If Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim) Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("Invoice not saved Please check the customer's payment for it is smaller than the invoice balance", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                            Exit Sub
                        End If
                        If Val(TextBox5.Text.Trim) > Val(Label13.Text.Trim) And SwitchButton1.Value = True Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("The invoice was not saved Please check the customer's payment because it is larger than the invoice balance", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' A blank TextBox2 is set to "0" before the save. The Integer literal becomes the text
            ' "0" by implicit conversion.
            If TextBox2.Text.Trim = "" Then
                TextBox2.Text = 0
            End If
            ' Looks up the store whose sname or sname1 equals bas187. The name is passed as a
            ' parameter rather than joined into the SQL text.
            strSQL2 = "select * from stores1 where sname = @sname or sname1 = @sname order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            ' If(bas187, "") passes an empty string when bas187 is Nothing, so the parameter
            ' always has a value. AddWithValue with Nothing leaves the parameter unset and the
            ' query fails.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", If(bas187, ""))
            data_set2 = New DataSet
            ' Fill opens the connection and closes it again when it was not already open, so no
            ' explicit Open or Close is needed here.
            data_adapter2.Fill(data_set2)
            ' kk2 is the index of the last row, so kk2 = 0 means exactly one match, and only then
            ' is that store used. No match (kk2 = -1) and several matches (kk2 of 1 or more) both
            ' fall back to the sdef = '1' query.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Both names come from the same row, so stor_ar and stor_en always describe one
                ' store.
                stor_ar = data_row2("sname")
                stor_en = data_row2("sname1")
            Else
                ' The fallback query has no ORDER BY. When more than one row has sdef = '1', the
                ' query does not fix which row comes last.
                strSQL2 = "select * from stores1 where sdef = '1'"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Row kk2 is the last row returned; for example, two flagged rows give kk2 = 1 and
                ' the second row's names. With no flagged row, stor_ar and stor_en keep whatever
                ' values they held before this run.
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    stor_ar = data_row2("sname")
                    stor_en = data_row2("sname1")
                End If
            End If
            ' Commits any cell still in edit mode into the grid before lap_datagridveiw1 runs
            ' again and the invoice is saved.
            DataGridView1.EndEdit()
            lap_datagridveiw1()
            ' The sale kind is chosen in priority order: credit when Label74 is visible and shows
            ' "آجل", else card when SwitchButton1 is on, else cash. Each kind sets five matching
            ' fields: the Arabic and English kind names, the code in KIND_R ("i1", "i18" or "i2")
            ' and short Arabic and English labels.
            If Label74.Text = "آجل" And Label74.Visible = True Then
                KIND_A = "مبيع آجل"
                KIND_E = "Credit Sales"
                KIND_R = "i1"
                KIND_BA = "آجل"
                KIND_BE = "Credit"
            ElseIf SwitchButton1.Value = True Then
                ' A card sale needs a card type in ComboBox12. The buzz plays in every language,
                ' but the message appears only for close_lan "1", "2" or "3". The save is
                ' abandoned either way.
                If ComboBox12.Text.Trim = "" Then
                    My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء اختيار نوع البطاقة الاتمانية المصرفية", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please choose your bank credit card type", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                    End If
                    Exit Sub
                End If
                KIND_A = "مبيع بطاقة"
                KIND_E = "Card Sales"
                KIND_R = "i18"
                KIND_BA = "بطاقة"
                KIND_BE = "Card"
            Else
                KIND_A = "مبيع نقدي"
                KIND_E = "Cash Sales"
                KIND_R = "i2"
                KIND_BA = "نقدي"
                KIND_BE = "Cash"
            End If

            ' Sets the three description texts in Arabic for close_lan "1" or "3" and in English
            ' for "2". Any other value leaves name25, name29 and name30 as they were.
            If close_lan = "1" Then
                name25 = "فاتورة مبيعات"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
            ElseIf close_lan = "2" Then
                name25 = "Sales invoice"
                name29 = "Discount given On the bill Of sale"
                name30 = "Transfer expenses On the bill Of sale"
            ElseIf close_lan = "3" Then
                name25 = "فاتورة مبيعات"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
            End If
            ' In a .NET custom format, "/" stands for the current culture's date separator. datese
            ' therefore always gives year, month and day in that order, but its separator follows
            ' the machine's culture.
            datese = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            ' A new invoice takes the current hour and minute. Tdatet is read straight after
            ' For_time(h400, m400), so that call must come first. An invoice that is already saved
            ' keeps the time shown in Label30.
            If Stattt = "N" Then
                m400 = Now.Minute
                h400 = Now.Hour
                For_time(h400, m400)
                tt_time = Tdatet
            Else

                tt_time = Label30.Text.Trim
            End If
            ' An empty grid (cr11 = -1) ends the handler here without a message and with nothing
            ' saved or printed. The checks, the store lookup and the sale-kind choice have already
            ' run by this point.
            If cr11 < 0 Then
                Exit Sub
            End If
            ' Each of four values goes through Modify_table three times, each call taking the
            ' previous result: bas163 into m_count1, bas183 into m_count2, lod_acc_vat into
            ' Acc_VAT and bas631 into smok_VAT.
            m_count1 = Modify_table(bas163)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            m_count2 = Modify_table(bas183)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            Acc_VAT = Modify_table(lod_acc_vat)
            Acc_VAT = Modify_table(Acc_VAT)
            Acc_VAT = Modify_table(Acc_VAT)
            smok_VAT = Modify_table(bas631)
            smok_VAT = Modify_table(smok_VAT)
            smok_VAT = Modify_table(smok_VAT)
            ' boi selects the path. "n" stores a new invoice through saave and then prints. "o"
            ' calls updatee and prints nothing. Any other value does nothing further.
            If boi = "n" Then
                ' uc2 = 0 blocks adding an invoice. This message is always in Arabic, whatever
                ' close_lan is.
                If uc2 = 0 Then
                    MsgBox("عذراً لاتملك صلاحية اضافة فاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                ' Label34 stays disabled until the end of this branch. If saave throws, the Catch
                ' below runs and Label34 is left disabled; after saave the Catch enables it again.
                Label34.Enabled = False
                ' Cash.wav plays in the background, so saave starts without waiting for the sound
                ' to finish.
                My.Computer.Audio.Play(pp1 & "Cash.wav", AudioPlayMode.Background)
                Call saave()
                saved_n = True
                ' Stattt "S" marks the invoice as saved. A later run skips the stock check and
                ' takes its time from Label30 instead of the clock.
                Stattt = "S"
                ' Customer receipts print only when opeen_table is "New" or "close". bas238 = "1"
                ' prints without asking; any other value shows PrintDialog1 instead.
                If opeen_table = "New" Or opeen_table = "close" Then
                    If bas238 = "1" Then
                        ' With bas16 = 0 a receipt always prints: PrintDocument10 when bas585 is
                        ' "2", otherwise PrintDocument1. A non-empty bas575 names the printer.
                        ' When bas575 is empty, the document prints to whatever printer its
                        ' settings already hold.
                        If bas16 = 0 Then
                            If bas585 = "2" Then
                                If bas575 <> "" Then
                                    ' PrinterName stays set on the form's PrintDocument10, so
                                    ' later prints of the same document keep this printer until
                                    ' something assigns another.
                                    PrintDocument10.PrinterSettings.PrinterName = bas575
                                    PrintDocument10.Print()
                                Else
                                    PrintDocument10.Print()
                                End If
                            Else
                                If bas575 <> "" Then
                                    PrintDocument1.PrinterSettings.PrinterName = bas575
                                    PrintDocument1.Print()
                                Else
                                    PrintDocument1.Print()
                                End If
                            End If
                        Else
                            ' When bas16 is not 0, a receipt prints only if bas575 names a
                            ' printer. bas585 "" gives PrintDocument2 and "1" gives
                            ' PrintDocument6. bas585 "2" gives PrintDocument11 when bas653 is "1"
                            ' and PrintDocument7 otherwise. Any other bas585 value prints no
                            ' receipt here.
                            If bas575 <> "" Then
                                If bas585 = "" Then
                                    PrintDocument2.PrinterSettings.PrinterName = bas575
                                    PrintDocument2.Print()
                                ElseIf bas585 = "1" Then
                                    PrintDocument6.PrinterSettings.PrinterName = bas575
                                    PrintDocument6.Print()
                                ElseIf bas585 = "2" Then
                                    If bas653 = "1" Then
                                        PrintDocument11.PrinterSettings.PrinterName = bas575
                                        PrintDocument11.Print()
                                    Else
                                        ' PrintDocument7 is used whenever bas653 is anything other
                                        ' than "1", including empty.
                                        PrintDocument7.PrinterSettings.PrinterName = bas575
                                        PrintDocument7.Print()
                                    End If

                                End If
                            End If
                        End If
                        ' This still runs in automatic mode, for either bas16 value. A delivery
                        ' order also prints PrintDocument5 on bas575. When ButtonX1 shows one of
                        ' the four section labels, PrintDocument9 also prints if bas646 is "1".
                        If ButtonX1.Text = "توصيل" Or ButtonX1.Text = "Delivery" Then
                            ' PrintDocument5 and PrintDocument9 are given bas575 without the
                            ' emptiness test that the receipt applies.
                            PrintDocument5.PrinterSettings.PrinterName = bas575
                            PrintDocument5.Print()
                        ElseIf ButtonX1.Text = "محلي افراد" Or ButtonX1.Text = "Singles section" Or ButtonX1.Text = "محلي عوائل" Or ButtonX1.Text = "Family section" Then
                            If bas646 = "1" Then
                                PrintDocument9.PrinterSettings.PrinterName = bas575
                                PrintDocument9.Print()
                            End If
                        End If
                    Else
                        ' In manual mode the receipt goes to the printer chosen in PrintDialog1:
                        ' PrintDocument1 for bas16 = 0 and PrintDocument2 otherwise. Cancel prints
                        ' nothing. This mode never prints PrintDocument5 or PrintDocument9.
                        If PrintDialog1.ShowDialog() = DialogResult.OK Then
                            If bas16 = 0 Then
                                ' The chosen printer is stored in the document's own settings. A
                                ' later automatic print of PrintDocument1 with bas575 empty
                                ' therefore goes to this same printer.
                                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                                PrintDocument1.Print()
                            Else
                                PrintDocument2.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                                PrintDocument2.Print()
                            End If
                        End If
                    End If
                    ' bas650 = "1" prints a second copy by the same rules, with two exceptions.
                    ' The delivery slip and kitchen ticket print only when bas16 is not 0. The
                    ' ticket is triggered by "محلي" or "Dine in".
                    If bas650 = "1" Then
                        If bas238 = "1" Then
                            If bas16 = 0 Then
                                If bas585 = "2" Then
                                    If bas575 <> "" Then
                                        PrintDocument10.PrinterSettings.PrinterName = bas575
                                        PrintDocument10.Print()
                                    Else
                                        PrintDocument10.Print()
                                    End If
                                Else
                                    If bas575 <> "" Then
                                        PrintDocument1.PrinterSettings.PrinterName = bas575
                                        PrintDocument1.Print()
                                    Else
                                        PrintDocument1.Print()
                                    End If
                                End If
                            Else

                                If bas575 <> "" Then
                                    If bas585 = "" Then
                                        PrintDocument2.PrinterSettings.PrinterName = bas575
                                        PrintDocument2.Print()
                                    ElseIf bas585 = "1" Then
                                        PrintDocument6.PrinterSettings.PrinterName = bas575
                                        PrintDocument6.Print()
                                    ElseIf bas585 = "2" Then
                                        If bas653 = "1" Then
                                            PrintDocument11.PrinterSettings.PrinterName = bas575
                                            PrintDocument11.Print()
                                        Else
                                            PrintDocument7.PrinterSettings.PrinterName = bas575
                                            PrintDocument7.Print()
                                        End If
                                    End If
                                End If

                                ' These lines sit inside the bas16-not-0 branch but outside the
                                ' bas575 test, so they run even when bas575 is empty.
                                If ButtonX1.Text = "توصيل" Or ButtonX1.Text = "Delivery" Then
                                    PrintDocument5.PrinterSettings.PrinterName = bas575
                                    PrintDocument5.Print()
                                ElseIf ButtonX1.Text = "محلي" Or ButtonX1.Text = "Dine in" Then
                                    If bas646 = "1" Then
                                        PrintDocument9.PrinterSettings.PrinterName = bas575
                                        PrintDocument9.Print()
                                    End If
                                End If
                            End If
                        Else
                            ' In manual mode the second copy opens PrintDialog1 again, so the
                            ' printer is chosen, or the copy cancelled, separately for each copy.
                            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                                If bas16 = 0 Then
                                    PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                                    PrintDocument1.Print()
                                Else
                                    PrintDocument2.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                                    PrintDocument2.Print()
                                End If
                            End If
                        End If
                    End If
                End If
                ' The table ticket tests opeen_table = "open", which never matches the "New" or
                ' "close" receipt test above. An open table therefore prints PrintDocument9 (when
                ' bas646 is "1") and no customer receipt.
                If (ButtonX1.Text = "طاولة" And opeen_table = "open") Or (ButtonX1.Text = "Table" And opeen_table = "open") Then
                    If bas646 = "1" Then
                        PrintDocument9.PrinterSettings.PrinterName = bas575
                        PrintDocument9.Print()
                    End If
                End If
                ' And binds tighter than Or, so this reads (bas16 = 1 And opeen_table1 = "New") Or
                ' (bas16 = 1 And opeen_table1 = "Add"). When it is false, the Else branch resets
                ' opeen_table1 to "New". That includes every run with bas16 = 0.
                If bas16 = 1 And opeen_table1 = "New" Or bas16 = 1 And opeen_table1 = "Add" Then
                    ' print_i is read straight after chk_printer() and sets how many ListbX rows
                    ' get a ticket. A value k from 1 to 10 prints rows 0 to k - 1 in order, one
                    ' job each. Any other print_i prints no rows. ListbX must hold at least
                    ' print_i items, because Items(n) past the end throws and control drops into
                    ' the Catch.
                    chk_printer()
                    If print_i = 1 Then
                        ' Each ListbX row supplies the text of its first three columns. The third,
                        ' depr_i3, becomes the printer name for that row's ticket.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text
                        ' bas585 "" or "1" uses PrintDocument3 and "2" uses PrintDocument8. With
                        ' any other bas585 value the row's values are still copied, but nothing
                        ' prints.
                        If bas585 = "" Or bas585 = "1" Then
                            ' Print raises the document's page events and returns only after them.
                            ' The depr_i values set just above are therefore the ones in place for
                            ' this job; the next row overwrites them only afterwards.
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 2 Then
                        ' Two rows, index 0 and then index 1, each using the same bas585 choice of
                        ' document.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' The second row overwrites all three depr_i values before its own Print
                        ' call.
                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 3 Then
                        ' Three rows, indices 0 to 2. For example, rows naming printers A, B and C
                        ' in their third column give three jobs, one on each printer, in that
                        ' order.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 4 Then
                        ' Four rows, indices 0 to 3. If two rows name the same printer in their
                        ' third column, that printer receives two separate tickets.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' For print_i = 4 this needs a fourth ListbX item. Without one, three
                        ' tickets have already printed when the lookup throws.
                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 5 Then
                        ' Five rows, indices 0 to 4. Nothing between the rows assigns bas585, so
                        ' every ticket in one run uses the same document type.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 6 Then
                        ' Six rows, indices 0 to 5, giving six jobs.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' Last row for print_i = 6, so ListbX needs at least six items.
                        depr_i1 = ListbX.Items(5).SubItems(0).Text
                        depr_i2 = ListbX.Items(5).SubItems(1).Text
                        depr_i3 = ListbX.Items(5).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 7 Then
                        ' Seven rows, indices 0 to 6.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(5).SubItems(0).Text
                        depr_i2 = ListbX.Items(5).SubItems(1).Text
                        depr_i3 = ListbX.Items(5).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' Last row for print_i = 7, so ListbX needs at least seven items.
                        depr_i1 = ListbX.Items(6).SubItems(0).Text
                        depr_i2 = ListbX.Items(6).SubItems(1).Text
                        depr_i3 = ListbX.Items(6).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 8 Then
                        ' Eight rows, indices 0 to 7.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(5).SubItems(0).Text
                        depr_i2 = ListbX.Items(5).SubItems(1).Text
                        depr_i3 = ListbX.Items(5).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(6).SubItems(0).Text
                        depr_i2 = ListbX.Items(6).SubItems(1).Text
                        depr_i3 = ListbX.Items(6).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' Last row for print_i = 8, so ListbX needs at least eight items.
                        depr_i1 = ListbX.Items(7).SubItems(0).Text
                        depr_i2 = ListbX.Items(7).SubItems(1).Text
                        depr_i3 = ListbX.Items(7).SubItems(2).Text
                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 9 Then
                        ' Nine rows, indices 0 to 8.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(5).SubItems(0).Text
                        depr_i2 = ListbX.Items(5).SubItems(1).Text
                        depr_i3 = ListbX.Items(5).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(6).SubItems(0).Text
                        depr_i2 = ListbX.Items(6).SubItems(1).Text
                        depr_i3 = ListbX.Items(6).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(7).SubItems(0).Text
                        depr_i2 = ListbX.Items(7).SubItems(1).Text
                        depr_i3 = ListbX.Items(7).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' Last row for print_i = 9, so ListbX needs at least nine items.
                        depr_i1 = ListbX.Items(8).SubItems(0).Text
                        depr_i2 = ListbX.Items(8).SubItems(1).Text
                        depr_i3 = ListbX.Items(8).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 10 Then
                        ' Ten rows, indices 0 to 9, the most this chain prints. A print_i above 10
                        ' matches no branch and prints no row tickets.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(1).SubItems(0).Text
                        depr_i2 = ListbX.Items(1).SubItems(1).Text
                        depr_i3 = ListbX.Items(1).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(2).SubItems(0).Text
                        depr_i2 = ListbX.Items(2).SubItems(1).Text
                        depr_i3 = ListbX.Items(2).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(3).SubItems(0).Text
                        depr_i2 = ListbX.Items(3).SubItems(1).Text
                        depr_i3 = ListbX.Items(3).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(4).SubItems(0).Text
                        depr_i2 = ListbX.Items(4).SubItems(1).Text
                        depr_i3 = ListbX.Items(4).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(5).SubItems(0).Text
                        depr_i2 = ListbX.Items(5).SubItems(1).Text
                        depr_i3 = ListbX.Items(5).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(6).SubItems(0).Text
                        depr_i2 = ListbX.Items(6).SubItems(1).Text
                        depr_i3 = ListbX.Items(6).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(7).SubItems(0).Text
                        depr_i2 = ListbX.Items(7).SubItems(1).Text
                        depr_i3 = ListbX.Items(7).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        depr_i1 = ListbX.Items(8).SubItems(0).Text
                        depr_i2 = ListbX.Items(8).SubItems(1).Text
                        depr_i3 = ListbX.Items(8).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                        ' Last row for print_i = 10, so ListbX needs all ten items.
                        depr_i1 = ListbX.Items(9).SubItems(0).Text
                        depr_i2 = ListbX.Items(9).SubItems(1).Text
                        depr_i3 = ListbX.Items(9).SubItems(2).Text

                        If bas585 = "" Or bas585 = "1" Then
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    End If
                    ' After the row tickets, a non-empty bas581 prints PrintDocument4 once to that
                    ' printer. This also happens when print_i matched no branch, as long as the
                    ' bas16 and opeen_table1 condition above holds.
                    If bas581 <> "" Then
                        PrintDocument4.PrinterSettings.PrinterName = bas581
                        PrintDocument4.Print()
                    End If

                Else
                    opeen_table1 = "New"
                End If

                ' bas137 = "1" hands over to Label35_Click, passing this handler's own sender and
                ' e. Otherwise the form stays on the saved invoice: boi becomes "o" and old_orderz
                ' takes orderz. The next run of this handler then goes to updatee instead of
                ' calling saave again.
                If bas137 = "1" Then
                    Call Label35_Click(sender, e)

                Else
                    boi = "o"
                    now_number_bill67 = now_number_bill67
                    old_orderz = orderz
                End If

                ' Runs after Label35_Click returns as well, so Label34 ends up enabled on both
                ' bas137 paths.
                Label34.Enabled = True

            ElseIf boi = "o" Then
                ' uc3 = 0 blocks editing, and like the add check its message is in Arabic only.
                ' This update path prints nothing and leaves Stattt, boi and Label34 as they are.
                If uc3 = 0 Then
                    MsgBox("عذراً لاتملك صلاحية تعديل فاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                    Exit Sub
                End If
                ' The sale kind, store names, datese, tt_time and the four Modify_table results
                ' are all assigned before boi is tested, so they are already set when updatee is
                ' called, just as for saave.
                Call updatee()

            End If

        Catch ex As Exception
            ' Any exception lands here and its message is shown, for example a SQL error, a print
            ' failure or an index past the end of ListbX. The rest of the handler is skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3066")
            ' After a completed saave, the state moves to edit mode just as the normal bas137 <>
            ' "1" ending does. A later run of this handler then calls updatee rather than saave.
            ' If the failure came before saave finished, boi and the other fields stay as they
            ' were.
            If saved_n Then
                boi = "o"
                old_orderz = orderz
                Label34.Enabled = True
            End If
        End Try
    End Sub

End Class
