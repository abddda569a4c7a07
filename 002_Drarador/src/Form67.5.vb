' Validates and records a sales invoice when the Process2 component raises its Exited event, with
' all of the work inside one handler. First the grid rows are checked against stock and minimum
' price, then the customer payment against the invoice total in Label13, and for a card sale a
' card type must be chosen. Any failed check plays a sound, shows a message and returns. Next the
' store is looked up in stores1, and shared fields for the sale kind, the texts, the date and the
' time are set before anything is written. A new invoice (boi "n") goes through Saave, invoice
' printing, optional department slips and an extra printer, after which boi turns to "o" so that a
' later run calls Updatee on the same invoice. The local saved_n lets the single Catch tell
' whether Saave had already run when an exception stopped the steps.
Imports Interop.IWshRuntimeLibrary
Imports System.IO.Ports
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports DevComponents.DotNetBar
Imports System.Management
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step runs inside one Try, so an exception from the database, the grid or a printer
    ''' ends the handler at the Catch, while a failed check leaves through Exit Sub instead. Fields
    ''' changed before either exit keep their new values. TextBox22, TextBox2, the store names, the
    ''' KIND_ and name fields and tt_time can already hold new values when a later step stops the
    ''' save.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As System.EventArgs) Handles Process2.Exited
        ' saved_n turns True right after Saave and back to False once printing and the department
        ' slips are done. Only inside that window does the Catch treat the invoice as stored and
        ' move boi to "o". An exception before Saave or after the reset leaves boi as it was.
        Dim saved_n As Boolean = False
        Try
            ' When demo1 is 1, c_dem("bill2") runs first. If tajw is then "d", GroupBox23 is shown
            ' and Label34, Label36 and both menu items are disabled. The method then returns
            ' before any check or save.
            If demo1 = 1 Then

                ' Only tajw equal to "d" blocks the save here. Any other value, and any demo1
                ' other than 1, goes on to the recalculation and the checks below.
                c_dem("bill2")
                If tajw = "d" Then
                    Me.GroupBox23.Visible = True
                    ' BringToFront moves GroupBox23 to the top of the z-order among its sibling
                    ' controls, so it is drawn over any control that overlaps it.
                    GroupBox23.BringToFront()
                    ' Nothing in this method enables Label36 or the two menu items again. Label34
                    ' is enabled again only by a later run that saves a new invoice.
                    Me.Label34.Enabled = False
                    Me.Label36.Enabled = False
                    Me.ToolStripMenuItem2.Enabled = False
                    Me.ToolStripMenuItem3.Enabled = False
                    ' Leaving here skips the Catch as well, so saved_n and boi are untouched and
                    ' nothing is queried or printed.
                    Exit Sub
                End If
            End If

            ' Recalculates the grid before the checks read its cells. It runs again after EndEdit
            ' further down.
            Lap_datagridveiw1()

            ' The switch is on and all four amount boxes are 0; Val treats empty text as 0. In
            ' that case the whole Label13 amount goes into TextBox22. Any nonzero box leaves the
            ' entered amounts as they are.
            If (SwitchButton1.Value = True) And Val(TextBox22.Text.Trim) = 0 And Val(TextBox25.Text.Trim) = 0 And Val(TextBox27.Text.Trim) = 0 And Val(TextBox29.Text.Trim) = 0 Then

                ' Val reads Label13 from the left, stops at the first character it cannot take as
                ' part of a number, and the resulting Double is turned back into text. Example:
                ' "150.5" gives "150.5", while "1,200" stops at the comma and gives "1". When the
                ' switch is off, or any of the four boxes holds a nonzero amount, TextBox22 is not
                ' touched.
                TextBox22.Text = Val(Label13.Text)

            End If


            ' The stock and minimum price checks run only for an invoice not yet saved (Stattt
            ' "N"), and only when bas576 is "0".
            If Stattt = "N" Then
                ' A bas576 other than "0", including an empty one, skips both row checks. Rows
                ' whose Column3 exceeds Column14, or whose Column9 is below Column24, then go on
                ' toward the save.
                If bas576 = "0" Then
                    ' cr11 is the last row index, so the loop covers rows 0 to cr11 inclusive.
                    ' With cr11 below 0 it runs zero times, and the method returns further down
                    ' before anything is saved.
                    For i As Integer = 0 To cr11
                        ' A row is refused when Column3 exceeds Column14; equal values pass.
                        ' Example: Column3 5 with Column14 3 stops the save, while 3 with 3 does
                        ' not. The message shows i + 1, a one-based row number.
                        If Val(DataGridView1.Rows(i).Cells("Column3").Value) > Val(DataGridView1.Rows(i).Cells("Column14").Value) Then
                            ' Background mode plays the sound without blocking, so the message box
                            ' appears while it plays.
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            ' The cell values are joined into the message with &, and MsgBoxRight
                            ' aligns the text to the right for the Arabic wording. The method
                            ' returns on the first failing row, so a grid with several bad rows
                            ' reports only the lowest one. Correcting that row and saving again
                            ' reveals the next.
                            MsgBox(" لا يمكن حفظ الفاتورة  تحقق من كمية المادة   " & DataGridView1.Rows(i).Cells("Column2").Value & "   في السطر   " & i + 1 & "    لانها غير متوفرة      ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                            ' This return comes before the store query, the label setup and Saave.
                            ' A refused row therefore changes nothing beyond the grid
                            ' recalculation and the possible TextBox22 amount set above.
                            Exit Sub
                        End If
                        ' A Column24 of 0 or less means the row has no minimum price, and bas713
                        ' "1" turns the check off. Example: Column9 9.5 against Column24 10 stops
                        ' the save, while 10 against 10 passes.
                        If bas713 <> "1" And Val(DataGridView1.Rows(i).Cells("Column24").Value) > 0 Then
                            ' Both sides go through Val, so a price typed with a thousands
                            ' separator is read only up to the separator. Example: a Column9 of
                            ' "1,500" reads as 1, which falls below a Column24 of 10 and refuses
                            ' the row.
                            If (Val(DataGridView1.Rows(i).Cells("Column9").Value) < Val(DataGridView1.Rows(i).Cells("Column24").Value)) Then
                                My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                                ' Reporting works one row at a time, as in the quantity check, and
                                ' the row number is again i + 1.
                                MsgBox(" لا يمن حفظ الفاتور بسبب تجاوز الحد الادنى للسعر للمادة   " & DataGridView1.Rows(i).Cells("Column2").Value & "   في السطر   " & i + 1, MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                                Exit Sub
                            End If
                        End If
                    Next
                End If

            End If

            ' msg1_67 equal to 5 skips every payment check below.
            If msg1_67 <> 5 Then
                ' close_lan values other than 1, 2 or 3 skip both branches, so no prompt, no
                ' underpayment check and no Arabic card check runs. Only the English card check
                ' after the branches remains.
                If close_lan = 1 Or close_lan = 3 Then
                    ' In the Arabic branch the zero payment question appears only when Label3 is
                    ' above 0. The English branch asks whenever TextBox5 is 0 or less.
                    If Val(TextBox5.Text.Trim) <= 0 And Val(Label3.Text.Trim) > 0 Then
                        ' Any answer other than OK, including closing the box, returns with the
                        ' cursor in TextBox5. Traced through this branch: Label13 0 with TextBox5
                        ' 0 meets neither the prompt nor a refusal. Label13 50 with TextBox5 0
                        ' shows the prompt and, after OK, is refused by the underpayment check
                        ' that follows.
                        If MessageBox.Show("لا يوجد دفعة للزبون هل تريد المتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            ' Select and Focus both put the input cursor into TextBox5, so the
                            ' user can type the payment at once.
                            TextBox5.Select()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    End If

                    ' Answering OK above still leads to this check, so a payment below Label13 is
                    ' refused. Example: Label13 100 with TextBox5 80 stops the save, while 100 or
                    ' 120 passes.
                    If (Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim)) Then
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        MsgBox("لم يتم حفظ الفاتورة الرجاء التحقق من دفعة الزبون لانها أصغر من رصيد الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        ' The refusal returns before the store query and before Saave, so nothing
                        ' about the invoice is stored.
                        Exit Sub
                    End If
                    ' A payment above Label13 is refused only when the switch text is the Arabic
                    ' card label. A cash overpayment such as 120 against 100 passes.
                    If (Val(TextBox5.Text.Trim) > Val(Label13.Text.Trim)) And (SwitchButton1.Text = "بطاقة") Then
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        MsgBox("لم يتم حفظ الفاتورة الرجاء التحقق من دفعة الزبون لانها أكبر من رصيد الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub
                    End If
                ElseIf close_lan = 2 Then
                    ' Unlike the Arabic branch, this prompt does not look at Label13, so an
                    ' invoice whose total is 0 still asks about a missing payment. Traced: Label13
                    ' 0 with TextBox5 0 prompts, and after OK it passes the underpayment check
                    ' because 0 is not below 0.
                    If Val(TextBox5.Text.Trim) <= 0 Then
                        If MessageBox.Show("No payment for customer Do you want to continue?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            TextBox5.Select()
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    End If
                    ' Example: Label13 100 with TextBox5 80 stops here, as in the Arabic branch.
                    ' In this branch an overpayment by card is refused only by the shared "card"
                    ' check after the branches.
                    If (Val(TextBox5.Text.Trim) < Val(Label13.Text.Trim)) Then
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        MsgBox("Invoice not saved Please check the customer's payment for it is smaller than the invoice balance", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                        Exit Sub
                    End If


                End If
                ' This check sits outside the language branches and matches only the English text
                ' "card". It therefore applies whatever close_lan holds.
                If ((Val(TextBox5.Text.Trim) > Val(Label13.Text.Trim)) And (SwitchButton1.Text = "card")) Then
                    ' With close_lan 1 or 3 and the switch showing "card", this check is the one
                    ' that refuses an overpayment, because the Arabic-branch check compares
                    ' against the Arabic label only.
                    My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                    MsgBox("The invoice was not saved Please check the customer's payment because it is larger than the invoice balance", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                    Exit Sub
                End If

            End If


            ' An empty TextBox2 becomes 0, so later reads of it see a number.
            If TextBox2.Text.Trim = "" Then
                ' The integer 0 is stored as the text "0". Because of Trim, a TextBox2 holding
                ' only spaces also counts as empty.
                TextBox2.Text = 0
            End If
            ' st11 holds the fallback query and is used only when the name lookup does not give
            ' exactly one store.
            Dim st11 As String
            ' The same @sname value is compared with both name columns, so a name stored in either
            ' sname or sname1 finds the store. One store matching in both columns still counts
            ' once. Two stores sharing the name give two rows, and the method then uses the
            ' fallback.
            strSQL2 = "select * from stores1 where sname = @sname or sname1 = @sname order by sdef asc"
            ' A new adapter replaces data_adapter2 on every run. Fill opens the connection itself
            ' when it is closed and restores its earlier state afterwards, so this code needs no
            ' explicit Open or Close.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            ' If() turns a Nothing bas187 into "". A parameter whose Value is Nothing is not sent,
            ' and the query would fail.
            data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", If(bas187, ""))
            ' A fresh DataSet keeps rows from earlier runs out of the count, since Fill adds rows
            ' to whatever tables it is given.
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index. Exactly one store matching bas187 in sname or sname1
            ' gives 0, and that store is used. No match (-1) or several matches (1 or more) fall
            ' back to the stores with sdef '1'.
            Dim kk2 As Integer = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                ' Rows(kk2) is Rows(0) here, the single match. stor_ar takes its sname and stor_en
                ' its sname1, so both names always come from the same store row.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                stor_ar = data_row2("sname")
                stor_en = data_row2("sname1")
            Else

                ' The query has no ORDER BY. When several stores carry sdef '1', the row taken as
                ' last therefore follows whatever order the server returns, which SQL leaves
                ' unspecified.
                st11 = "select * from stores1 where sdef = '1'"
                ' data_adapter2 and data_set2 are replaced again, so after this branch both refer
                ' to the default-store query rather than the name lookup.
                data_adapter2 = New SqlClient.SqlDataAdapter(st11, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' The last row of the default-store result is taken. With no default store,
                ' stor_ar and stor_en keep whatever they held before this call.
                If kk2 >= 0 Then
                    ' Example: two default stores return two rows, kk2 becomes 1, and only the
                    ' second row supplies stor_ar and stor_en.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    stor_ar = data_row2("sname")
                    stor_en = data_row2("sname1")
                End If
            End If

            ' EndEdit commits a cell still in edit mode. The second Lap_datagridveiw1 then
            ' recalculates with that value before the save reads the grid.
            DataGridView1.EndEdit()
            Lap_datagridveiw1()

            ' A card sale needs a card type chosen in ComboBox12. The KIND_ values below hold the
            ' card or cash labels for this sale.
            If (SwitchButton1.Value = True) Then


                ' Because of Trim, a card type made only of spaces counts as missing.
                If (ComboBox12.Text.Trim = "") Then
                    ' The sound plays whatever the language. With close_lan outside 1 to 3 no
                    ' message appears, yet the method still returns below, so a card sale without
                    ' a card type is never saved.
                    My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                    If close_lan = 1 Or close_lan = 3 Then

                        MsgBox("الرجاء اختيار نوع البطاقة الاتمانية المصرفية", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")

                    ElseIf close_lan = 2 Then
                        MsgBox("Please choose your bank credit card type", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")

                    End If
                    Exit Sub
                End If
                ' The five KIND_ fields are set together, and only after the card type check
                ' passes. A refused card sale leaves them as an earlier run set them.
                KIND_A = "مبيع بطاقة"
                KIND_E = "Card Sales"
                KIND_R = "i18"
                KIND_BA = "بطاقة"
                KIND_BE = "Card"

            Else
                ' A cash sale needs no ComboBox12 choice, and any card type still selected there
                ' is not checked.
                KIND_A = "مبيع نقدي"
                KIND_E = "Cash Sales"
                KIND_R = "i2"
                KIND_BA = "نقدي"
                KIND_BE = "Cash"
            End If

            ' close_lan 1 and 3 both give the Arabic texts, and 2 gives the English ones. Any
            ' other value leaves name25, name29 and name30 as they were.
            If close_lan = 1 Then
                ' Languages 1 and 3 set identical texts, so both Arabic settings give the same
                ' three descriptions.
                name25 = "فاتورة مبيعات"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
            ElseIf close_lan = 2 Then
                name25 = "Sales invoice"
                name29 = "Discount given On the bill Of sale"
                name30 = "Transfer expenses On the bill Of sale"
            ElseIf close_lan = 3 Then
                name25 = "فاتورة مبيعات"
                name29 = "خصم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"
            End If

            ' The date uses the custom pattern yyyy/MM/dd: a four-digit year, then a two-digit
            ' month and a two-digit day.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' A new invoice takes the current hour and minute through For_time. A saved one keeps
            ' the time already shown in Label30.
            If Stattt = "N" Then
                ' The minute and the hour are read with two separate calls to Now, and they are
                ' passed to For_time as hour then minute. tt_time then takes Tdatet.
                m400 = Now.Minute
                h400 = Now.Hour
                For_time(h400, m400)
                tt_time = Tdatet
            Else
                ' Stattt stays "S" once Saave has run, so every later save of the same invoice
                ' keeps the time shown in Label30 rather than the clock.
                tt_time = Label30.Text.Trim
            End If
            ' Returns when the grid has no rows. The store and labels are set by this point, but
            ' Saave and Updatee have not run.
            If cr11 < 0 Then Exit Sub
            ' Modify_table is applied three times in a row, each call taking the previous result.
            ' The same chain runs for bas183 and lod_acc_vat.
            m_count1 = Modify_table(bas163)
            m_count1 = Modify_table(m_count1)
            m_count1 = Modify_table(m_count1)
            m_count2 = Modify_table(bas183)
            m_count2 = Modify_table(m_count2)
            m_count2 = Modify_table(m_count2)
            Acc_VAT = Modify_table(lod_acc_vat)
            Acc_VAT = Modify_table(Acc_VAT)
            Acc_VAT = Modify_table(Acc_VAT)

            ' boi "n" adds a new invoice with Saave and then prints it. boi "o" edits one with
            ' Updatee and prints nothing. Any other value does neither.
            If boi = "n" Then
                ' uc2 0 means no right to add an invoice.
                If uc2 = 0 Then
                    ' With uc2 0 and close_lan outside 1 to 3 neither branch runs, so no message
                    ' appears and the method goes on to Saave.
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("عذراً لاتملك صلاحية اضافة فاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub

                    ElseIf close_lan = 2 Then
                        MsgBox("Sorry, you do not have permission to add an invoice", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                        Exit Sub
                    End If

                End If
                ' Label34 is disabled from here on and enabled again only after printing and the
                ' follow-up step below have finished.
                Label34.Enabled = False
                ' Background play lets Saave start while the sound is still playing.
                My.Computer.Audio.Play(pp1 & "Cash.wav", AudioPlayMode.Background)
                ' Stattt becomes "S" right after Saave. From then on the stock and minimum price
                ' checks, which run only for "N", are skipped for this invoice, and the time comes
                ' from Label30 instead of the clock.
                Saave()
                ' This assignment and saved_n come after Saave returns. If Saave throws, Stattt
                ' stays "N" and saved_n stays False, so the Catch leaves boi at "n".
                Stattt = "S"
                saved_n = True


                ' With bas238 "1" the invoice prints straight to the configured printer. Otherwise
                ' PrintDialog1 is shown, and Cancel prints nothing. bas16 0 and bas16 1 use
                ' different sets of documents.
                If bas238 = "1" Then

                    ' With bas16 0, bas585 "2" uses PrintDocument10. Otherwise bas653 "1" picks
                    ' PrintDocument11 and anything else picks PrintDocument1. An empty bas575
                    ' leaves each document on the printer its PrinterSettings already name.
                    If bas16 = 0 Then
                        ' When bas16 is 0, bas585 "2" sends every direct print to PrintDocument10,
                        ' and bas653 then has no effect.
                        If bas585 = "2" Then
                            If bas575 <> "" Then
                                ' PrinterName stays set on PrintDocument10 after this call. A
                                ' later run with an empty bas575 therefore still prints to the
                                ' last name set here.
                                PrintDocument10.PrinterSettings.PrinterName = bas575
                                PrintDocument10.Print()
                            Else

                                PrintDocument10.Print()
                            End If
                        Else
                            If bas575 <> "" Then
                                If bas653 = "1" Then
                                    PrintDocument11.PrinterSettings.PrinterName = bas575
                                    PrintDocument11.Print()
                                Else
                                    PrintDocument1.PrinterSettings.PrinterName = bas575
                                    PrintDocument1.Print()
                                End If


                            Else
                                If bas653 = "1" Then
                                    PrintDocument11.Print()
                                Else
                                    PrintDocument1.Print()
                                End If

                            End If
                        End If
                    Else
                        ' Here nothing prints when bas575 is empty. bas585 values other than "",
                        ' "1" or "2" also print nothing.
                        If bas575 <> "" Then
                            ' Example: bas16 1 with bas575 set and bas585 "1" prints
                            ' PrintDocument6 on the printer named by bas575. bas585 "" uses
                            ' PrintDocument2 and "2" uses PrintDocument7 on that same printer.
                            If bas585 = "" Then
                                PrintDocument2.PrinterSettings.PrinterName = bas575
                                PrintDocument2.Print()
                            ElseIf bas585 = "1" Then
                                PrintDocument6.PrinterSettings.PrinterName = bas575
                                PrintDocument6.Print()
                            ElseIf bas585 = "2" Then
                                PrintDocument7.PrinterSettings.PrinterName = bas575
                                PrintDocument7.Print()
                            End If

                        End If
                    End If
                Else
                    ' The dialog runs after Saave, so choosing Cancel leaves the invoice stored
                    ' but unprinted. Only the printer name is copied from the dialog's settings
                    ' into the document.
                    If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' On the dialog path, bas16 0 always uses PrintDocument1 and any other
                        ' bas16 uses PrintDocument2. bas585 and bas653 are not consulted, so
                        ' PrintDocument6, 7, 10 and 11 print only on the direct path.
                        If bas16 = 0 Then
                            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument1.Print()
                        Else
                            PrintDocument2.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                            PrintDocument2.Print()
                        End If
                    End If
                End If

                ' bas650 "1" prints a second copy by the same rules, and shows PrintDialog1 a
                ' second time when bas238 is not "1". With bas16 0 and bas585 not "2", this copy
                ' picks PrintDocument11 or PrintDocument1 by bas653, as the first copy does.
                If bas650 = "1" Then
                    ' Example: bas650 "1" with bas238 "1", bas16 0 and bas585 "2" sends two
                    ' PrintDocument10 jobs to the same printer, one from each block.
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
                                    If bas653 = "1" Then
                                        PrintDocument11.PrinterSettings.PrinterName = bas575
                                        PrintDocument11.Print()
                                    Else
                                        PrintDocument1.PrinterSettings.PrinterName = bas575
                                        PrintDocument1.Print()
                                    End If
                                Else
                                    If bas653 = "1" Then
                                        PrintDocument11.Print()
                                    Else
                                        PrintDocument1.Print()
                                    End If
                                End If
                            End If
                        Else
                            ' The second copy with bas16 other than 0 follows the same bas585
                            ' choice, so an empty bas575 again prints no second copy.
                            If bas575 <> "" Then
                                If bas585 = "" Then
                                    PrintDocument2.PrinterSettings.PrinterName = bas575
                                    PrintDocument2.Print()
                                ElseIf bas585 = "1" Then
                                    PrintDocument6.PrinterSettings.PrinterName = bas575
                                    PrintDocument6.Print()
                                ElseIf bas585 = "2" Then
                                    PrintDocument7.PrinterSettings.PrinterName = bas575
                                    PrintDocument7.Print()
                                End If
                            End If
                        End If
                    Else
                        ' When the dialog is shown a second time the user picks a printer again.
                        ' Cancel here skips only the second copy, and the first has already gone
                        ' out.
                        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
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
                ' Only bas16 equal to 1 prints slips and uses the extra printer. bas16 0, or any
                ' other value, goes straight to the hand-over step.
                If bas16 = 1 Then
                    ' Chk_printer is called for every new invoice after the invoice copies, and
                    ' print_i is tested right after it returns.
                    Chk_printer()
                    ' Department slips print only when bas16 is 1. Chk_printer sets print_i. For
                    ' print_i from 1 to 10, one slip prints for each of the first print_i rows of
                    ' ListbX, in row order. Any other print_i prints none. ListbX must hold at
                    ' least print_i rows, or the index raises an exception that the Catch reports
                    ' after the invoice is already saved.
                    If print_i = 1 Then

                        ' depr_i1 to depr_i3 are reassigned from the row before each Print call.
                        ' PrintDocument.Print runs synchronously, so each slip prints while they
                        ' hold that row's three subitems. The third subitem is the printer name.
                        ' Example: print_i 3 sends slips to the printers named in rows 0, 1 and 2.
                        depr_i1 = ListbX.Items(0).SubItems(0).Text
                        ' depr_i1 and depr_i2 are not read in this method. They are set together
                        ' with depr_i3 for each row before that row's slip prints.
                        depr_i2 = ListbX.Items(0).SubItems(1).Text
                        depr_i3 = ListbX.Items(0).SubItems(2).Text
                        ' bas585 "" or "1" prints PrintDocument3, and "2" prints PrintDocument8.
                        ' Any other value skips this row without error. The same choice repeats
                        ' for every row below.
                        If bas585 = "" Or bas585 = "1" Then
                            ' PrintDocument3 and PrintDocument8 are shared by all rows, so each
                            ' row overwrites the printer name left by the row before.
                            PrintDocument3.PrinterSettings.PrinterName = depr_i3
                            PrintDocument3.Print()
                        ElseIf bas585 = "2" Then
                            PrintDocument8.PrinterSettings.PrinterName = depr_i3
                            PrintDocument8.Print()
                        End If

                    ElseIf print_i = 2 Then

                        ' print_i 2 reads rows 0 and 1, so ListbX needs at least two items.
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

                        ' Each further block repeats the row 0 pattern with the next row index.
                        ' Supporting one more level means one more block with the next index.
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


                        ' print_i 3 reads rows 0 to 2, so ListbX needs three items. With only two,
                        ' the slips for rows 0 and 1 are sent before row 2 raises the exception.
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


                        ' print_i 4 reads rows 0 to 3. Example: if rows 0 and 1 name the same
                        ' printer, that printer receives two slips before rows 2 and 3 are sent to
                        ' theirs, in that order.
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

                    ElseIf print_i = 5 Then
                        ' print_i 5 reads rows 0 to 4, in the order the rows appear in ListbX.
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
                        ' print_i 6 reads rows 0 to 5. With bas585 "2", each of the six slips goes
                        ' through PrintDocument8.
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



                    ElseIf print_i = 7 Then

                        ' print_i 7 reads rows 0 to 6. A bas585 such as "3" sets no printer and
                        ' prints none of the seven slips, yet all seven rows are still read from
                        ' ListbX, so a short list still raises the exception.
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

                    ElseIf print_i = 8 Then
                        ' print_i 8 reads rows 0 to 7 and sends eight slips, one per row.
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


                    ElseIf print_i = 9 Then

                        ' print_i 9 reads rows 0 to 8, so ListbX needs at least nine items.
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
                    ElseIf print_i = 10 Then

                        ' print_i 10 reads rows 0 to 9, the most this chain handles. A ListbX with
                        ' more rows than print_i has its later rows left without a slip.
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

                        ' Row 9 is the last row any branch reads.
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
                    ' The extra printer bas581 gets PrintDocument4 after the department slips, and
                    ' only when bas16 is 1. An empty bas581 skips it.
                    If bas581 <> "" Then
                        ' PrintDocument4 goes out whatever value print_i held, even when no slip
                        ' printed.
                        PrintDocument4.PrinterSettings.PrinterName = bas581
                        PrintDocument4.Print()
                    End If
                End If

                ' bas137 "1" hands over to Label35_Click. Otherwise boi becomes "o" and old_orderz
                ' takes orderz, so the next save of this invoice goes to Updatee instead of adding
                ' it again.
                saved_n = False
                If bas137 = "1" Then
                    ' Label35_Click receives this handler's own sender and e. In this branch the
                    ' handler itself changes neither boi nor old_orderz.
                    Label35_Click(sender, e)
                Else
                    boi = "o"
                    now_number_bill67 = now_number_bill67
                    ' old_orderz takes the current orderz, the same pair of assignments the Catch
                    ' makes. Both ways of reaching "o" therefore leave these fields alike.
                    old_orderz = orderz
                End If

                ' Label34 is enabled again only on the normal path. When printing throws, the
                ' Catch enables it instead, because saved_n is still True at that point.
                Label34.Enabled = True

            ElseIf boi = "o" Then
                ' uc3 0 means no right to edit an invoice.
                If uc3 = 0 Then
                    ' With uc3 0 and close_lan outside 1 to 3 neither branch returns, so Updatee
                    ' runs.
                    If close_lan = 1 Or close_lan = 3 Then
                        MsgBox("عذراً لاتملك صلاحية تعديل فاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                        Exit Sub
                    ElseIf close_lan = 2 Then
                        MsgBox("Sorry, you do not have permission to edit an invoice", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
                        Exit Sub
                    End If
                End If
                ' No printing follows Updatee, and Stattt, saved_n and boi are left as they are,
                ' so the next run takes this branch again.
                Updatee()


            End If


        Catch ex As Exception
            ' Every exception lands here and shows its message. Steps already done stay done,
            ' including Saave and any print jobs already sent; a new invoice Saave has stored is
            ' kept as saved, so the next save edits it instead of adding it again.
            If saved_n And boi = "n" Then
                ' Setting boi to "o" here matches the normal path, so a save after a printer error
                ' calls Updatee rather than Saave.
                boi = "o"
                old_orderz = orderz
                ' Label34 was disabled just before Saave, so without this line a printing error
                ' would leave it disabled.
                Label34.Enabled = True
            End If
            ' The message shows the exception text with an exclamation icon. No step is repeated
            ' automatically.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3066")
        End Try
    End Sub

End Class
