' Two handlers on the Exited events of Process1 and Process2 drive a bill form: the first resets
' it to a blank new bill, and the second saves or updates the bill currently entered.
' Process1_Exited shows a fresh bill number and clears the inputs. It reloads the combos, picks
' the default price kind from bas355 and close_lan, sets the discount mode from bas338 and shows
' or hides optional controls from bas653. Process2_Exited commits the grid, builds the date, time
' and description values, and maps the price kind into Arabic and English pairs. It then calls
' sa() when add_fa is 0 or upd() when add_fa is 1. Since the reset handler sets add_fa to 0, a
' bill started through it takes the save path unless add_fa is changed to 1 in between.
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The whole reset runs inside Try, so any exception ends it with a message box, while Finally
    ''' always restores the default cursor.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            Cursor = Cursors.WaitCursor

            ' ToolStripButton2 is disabled only when uc40 and uc41 are both 0 and enabled only
            ' when both are 1; mixed values leave its state as it was.
            If uc40 = 0 And uc41 = 0 Then
                ToolStripButton2.Enabled = False
            ElseIf uc40 = 1 And uc41 = 1 Then
                ToolStripButton2.Enabled = True
            End If
            unit_2 = 1
            get_number("billt1")

            ' The shown bill number comes from new_number, read right after get_number("billt1"),
            ' so that call must come first.
            now_number_bill = new_number
            now_orderz = "1000000"
            ToolStripTextBox1.Text = now_number_bill

            ' These commands are switched off for a fresh, unsaved bill.
            ToolStripMenuItem14.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripMenuItem24.Enabled = False
            ToolStripButton10.Enabled = False
            ToolStripSplitButton3.Enabled = False

            TextBox2.Text = ""
            ListBox2.Visible = False
            lode_comb3()
            TextBox7.Text = ""

            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox9.Text = ""
            TextBox28.Text = ""
            TextBox15.Text = ""
            ' The quantity spinner starts at "1" while the text fields start empty.
            DomainUpDown1.Text = "1"

            ToolStripLabel3.Text = user_name
            lode_comb20()
            ToolStripComboBox3.Text = ""
            ToolStripComboBox2.Text = ""
            Label48.Text = "0"
            Label216.Text = "0"
            lode_comb2()
            ToolStripCombo2()
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            ' bas355 from 0 to 9 picks the default price kind; close_lan "1" and "3" both give the
            ' Arabic text and "2" the English one. For example, bas355 = 5 with close_lan = "2"
            ' gives "Wholesale". A value outside these leaves ComboBox6 unchanged.
            If bas355 = 0 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مستهلك"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مستهلك"
                End If
            ElseIf bas355 = 1 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "مفرق"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Retail"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "مفرق"
                End If
            ElseIf bas355 = 2 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "تصدير"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Export"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "تصدير"
                End If
            ElseIf bas355 = 3 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "موزع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Distributor"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "موزع"
                End If
            ElseIf bas355 = 4 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "1/2جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Half wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "1/2جملة"
                End If
            ElseIf bas355 = 5 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "جملة"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Wholesale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "جملة"
                End If
            ElseIf bas355 = 6 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر بيع"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر بيع"
                End If
            ElseIf bas355 = 7 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "السعر الوسطي"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Average price"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "السعر الوسطي"
                End If
            ElseIf bas355 = 8 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "آخر شراء"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last purchase"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "آخر شراء"
                End If
            ElseIf bas355 = 9 Then
                If close_lan = "1" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                ElseIf close_lan = "2" Then
                    ComboBox6.Text = "Last sale customer"
                ElseIf close_lan = "3" Then
                    ComboBox6.Text = "سعرآخر بيع للزبون"
                End If
            End If
            ' Totals are zeroed before cler_datagrid and acc_price run, and has_jlsa copies coos2
            ' only after acc_price.
            TextBox40.Text = "0"
            TextBox18.Text = "0"
            TextBox6.Text = "0"
            TextBox8.Text = "0"
            Label25.Text = "0"
            Label2.Text = "0"
            Label22.Text = "0"
            TextBox17.Text = "0"
            cler_datagrid()
            acc_price()
            has_jlsa = coos2

            ' bas338 = 1 selects percentage discount: RadioButton3, an editable TextBox18 and cli
            ' = 2. bas338 = 0 selects amount discount with cli = 0. Other values keep the previous
            ' mode.
            If bas338 = 1 Then
                RadioButton3.Checked = True
                TextBox18.Enabled = True
                If close_lan = "1" Then
                    Button4.Text = "خصم نسبة"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount rate"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم نسبة"
                End If
                cli = 2
            ElseIf bas338 = 0 Then
                RadioButton1.Checked = True
                TextBox18.Enabled = False
                If close_lan = "1" Then
                    Button4.Text = "خصم مبلغ"
                ElseIf close_lan = "2" Then
                    Button4.Text = "Discount"
                ElseIf close_lan = "3" Then
                    Button4.Text = "خصم مبلغ"
                End If
                cli = 0
            End If

            ' bas653 "1" shows the optional labels, fields and grid column Column43; "" or "0"
            ' hides them. Both branches set ComboBox21 to Items(0), so it needs at least one item,
            ' or the indexer throws and the Catch reports it.
            If bas653 = "1" Then
                Label32.Visible = True
                Label25.Visible = True
                TextBox41.Visible = True
                Label106.Visible = True
                Column43.Visible = True
                Label94.Visible = True
                TextBox28.Visible = True
                TextBox28.Text = ""
                ComboBox21.Visible = True
                ComboBox21.Text = ComboBox21.Items(0)
            ElseIf bas653 = "" Or bas653 = "0" Then
                Label32.Visible = False
                Label25.Visible = False
                TextBox41.Visible = False
                Label106.Visible = False
                Column43.Visible = False
                Label94.Visible = False
                TextBox28.Visible = False
                TextBox28.Text = ""
                ComboBox21.Visible = False
                ComboBox21.Text = ComboBox21.Items(0)
            End If

            ' bas332 "1" puts focus on row 0 of the grid, in Column1 if visible or else Column2,
            ' which needs the grid to have a row. bas332 "0" puts the caret at the end of
            ' TextBox2.
            If bas332 = "1" Then
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column1.Visible = True Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                    DataGridView1.Rows(0).Cells(0).Selected = True
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                    DataGridView1.Rows(0).Cells(1).Selected = True
                End If
            ElseIf bas332 = "0" Then
                TextBox2.Focus()
                TextBox2.SelectionStart = TextBox2.Text.Length
            End If
            ToolStripLabel5.Visible = False
            ToolStripLabel4.Visible = False
            ' Clearing add_fa here is what makes the next Process2_Exited save a new bill instead
            ' of updating one.
            first = 0
            add_fa = 0
            pay_push = 0
            doun = 0
            hoo1 = 1
            depk = 0
        Catch es As Exception
            MsgBox(es.Message, MsgBoxStyle.Exclamation, "DorroRio - A2404")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Try

            ' In demo mode c_dem("billt1") runs first. If tajw then equals "d", GroupBox23 covers
            ' the form, the save and edit commands are disabled and nothing is saved.
            If demo1 = 1 Then
                c_dem("billt1")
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

            ' A blank TextBox8 becomes "0", because assigning the Integer 0 to Text converts it to
            ' a string.
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = 0
            End If
            ' EndEdit commits the cell still being edited, so Refdata and lap_datagridveiw1 see
            ' the value typed last.
            DataGridView1.EndEdit()
            Refdata()

            ' The date is formatted as year/month/day with slashes, while hour and minute go
            ' through For_time, whose result is then read from Tdatet.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour

            For_time(h400, m400)
            tt_time = Tdatet
            lap_datagridveiw1()


            ' A negative cr11 after lap_datagridveiw1 ends the handler with no message, before any
            ' kind, price or save step.
            If cr11 < 0 Then
                Exit Sub
            End If
            ' The kind values are fixed for this form: a quotation bill paid in cash, in both
            ' languages.
            KIND_A = "فاتورة عرض السعر"
            KIND_E = "Quotatione"
            KIND_R = "i27"
            KIND_BA = "نقدي"
            KIND_BE = "Cash"

            ' With snscub = 1 the description joins TextBox3, the bill number and TextBox7;
            ' otherwise it is TextBox3 alone. In English, "abc", bill 15 and "7" give "abc Invoice
            ' number 15 Bonds number 7".
            If close_lan = "1" Then
                name25 = "فاتورة عرض سعر"
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            ElseIf close_lan = "2" Then
                name25 = "Showing bill rate"
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim & " Invoice number " & now_number_bill & " Bonds number " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            ElseIf close_lan = "3" Then
                name25 = "فاتورة عرض سعر"
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            End If

            ' Whichever language ComboBox6 shows, both PRICE_A and PRICE_E receive the matching
            ' Arabic and English names. Text that matches no branch leaves both with their earlier
            ' values.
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

            ' The confirmation prompt appears only when tajahl is 0 and bas334 is 1. Cancel
            ' returns without saving, and Finally still clears the progress bar.
            If add_fa = 0 Then
                If tajahl = 0 Then
                    If bas334 = 1 Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                        Else
                            Exit Sub
                        End If
                    End If
                End If
                ' After sa(), ToolStripButton1_Click runs with the same sender and e, then Form76
                ' is brought to the front.
                sa()
                ToolStripButton1_Click(sender, e)
                If bas334 = 1 Then
                    ProgressBar1.Value = 100
                End If
                Form76.Activate()
                Form76.BringToFront()
            ElseIf add_fa = 1 Then
                If tajahl = 0 Then
                    If bas334 = 1 Then
                        If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                        Else
                            Exit Sub
                        End If
                    End If
                End If
                ' After upd(), tajahl and dkyf are cleared. A success message appears only when
                ' bas334 is 1, and ToolStripTextBox1_Leave then runs with this handler's
                ' arguments.
                upd()
                tajahl = 0
                dkyf = 0
                If bas334 = 1 Then
                    ProgressBar1.Value = 100
                    MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
                ToolStripTextBox1_Leave(sender, e)
            End If
            ' tajahl and the progress bar are reset on the normal path, and Finally resets the bar
            ' again for early exits and exceptions.
            tajahl = 0
            ProgressBar1.Value = 0
            clos1 = 0

        Catch es As Exception
            MsgBox(es.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally
            ProgressBar1.Value = 0
        End Try

    End Sub
End Class
