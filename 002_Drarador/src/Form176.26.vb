' When Process2 exits, the handler validates the invoice form, fills shared fields with kind,
' price, description, time and cost-centre values, then saves. When add_fa is "0" it saves a new
' invoice through Sa(); when add_fa is "1" it updates an existing one through Upd(). After the
' save it runs a toolstrip handler chosen by bas431 and resets the form. Any early Exit Sub leaves
' nothing saved. The shared fields are all set before Sa or Upd runs, and the progress bar is
' zeroed in Finally on every path.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports System.Drawing.Printing
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    Private Sub Process2_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process2.Exited
        Try


            ' In demo mode, c_dem("bill3") runs first. If tajw then equals "d", GroupBox23 is
            ' shown on top, four toolstrip and menu items are disabled, and the handler returns
            ' before any validation or save.
            If demo1 = "1" Then

                c_dem("bill3")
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
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = "0"
            End If

            ' Commits a cell still in edit mode, so its typed value is in the grid before
            ' Lap_datagridveiw1 and the save read the rows.
            DataGridView1.EndEdit()

            ' Any mklfa row whose mklfa2 equals the trimmed ComboBox19 text and whose mklfa8 is 0
            ' blocks the save. kk2 is the row count minus one, so no match gives -1 and one match
            ' gives 0, which triggers the notice.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)


            kk2 = data_set2.Tables(0).Rows.Count - 1


            If kk2 >= 0 Then

                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", 64 + 524288, "تنبيه")
                Exit Sub
            End If

            Mklfa()

            ' bas404 decides which cost-centre field gets the ComboBox19 text. "1" fills only
            ' d_mklfa, "2" fills only C_mklfa and "3" fills both. Any other value leaves both
            ' fields as they were.
            If bas404 = "1" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ""
            ElseIf bas404 = "2" Then
                d_mklfa = ""
                C_mklfa = ComboBox19.Text.Trim

            ElseIf bas404 = "3" Then
                d_mklfa = ComboBox19.Text.Trim
                C_mklfa = ComboBox19.Text.Trim

            End If


            If bas738 <> "2" Then
                Refdata()
            End If
            ' DateTimePicker2 supplies only the hour and minute. For_time must run before Tdatet
            ' is read into tt_time.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")


            m400 = DateTimePicker2.Value.Minute

            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet


            Lap_datagridveiw1()

            ' A negative cr11 after the grid pass ends the handler without a message.
            If cr11 < 0 Then
                Exit Sub
            End If


            ' VB's And binds tighter than Or. So this reads as: empty customer name and a credit
            ' payment type, in either the Arabic or the English label.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = Windows.Forms.DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If


            ' The customer name must match a treetable row with cchek '1'. The lookup uses the
            ' untrimmed text, while creditt gets the trimmed text. Without a match, answering
            ' anything but Yes refocuses the box, sets clos1 to "1" and stops. Yes continues with
            ' the unmatched name.
            If TextBox2.Text <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek ='1' order by aname asc"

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
            If TextBox2.Text <> "" Then
                creditt("treetable", TextBox2.Text.Trim)

            End If
            ' depdt and cepdt are limits checked after creditt; zero or negative values skip the
            ' check. For example, with depdt 1000, TextBox17 300 and Label29 800, the sum 1100 is
            ' at least 1000, so the user must confirm. The cepdt check compares the difference,
            ' 800 - 300 = 500. Val turns non-numeric text into 0.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & depdt & "  المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If

            If cepdt > 0 Then
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & cepdt & "  المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If
            ' Maps the payment type, Arabic or English, to paired Arabic/English kind labels, a
            ' short code (i3, i4 or i19) and the base type names. Text matching none of the three
            ' leaves the previous values in place.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                KIND_A = "مرتجع مبيع آجل"
                KIND_E = "Refundable Credit Sales"
                KIND_R = "i3"
                KIND_BA = "آجل"
                KIND_BE = "Credit"

            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                KIND_A = "مرتجع مبيع نقدي"
                KIND_E = "Refundable Cash Sales"
                KIND_R = "i4"
                KIND_BA = "نقدي"
                KIND_BE = "Cash"

            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                KIND_A = "مرتجع مبيع بطاقة"
                KIND_E = "Refundable Card Sales"
                KIND_R = "i19"
                KIND_BA = "بطاقة"
                KIND_BE = "Card"
            End If
            ' close_lan picks the label language. Branch "2" does not set name26, so it keeps
            ' whatever value it had before. When bas400 is "1", decl also carries now_number_bill
            ' and the TextBox7 text after the TextBox3 description.
            If close_lan = "1" Then

                name25 = " فاتورة مرتجع مبيع"
                name26 = "ارجاع قيمة فاتورة نقدية"
                name29 = "خصم ممنوح على  فاتورة مرتجع مبيع"
                name30 = "مصاريف نقل  فاتورة مرتجع مبيع"
                If bas400 = "1" Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            ElseIf close_lan = "2" Then
                name25 = "Sales invoice"
                name29 = "Discount given on the bill of sale"
                name30 = "Transfer expenses on the bill of sale"
                If bas400 = "1" Then
                    decl = TextBox3.Text.Trim & " Invoice number " & now_number_bill & " Bonds number " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            ElseIf close_lan = "3" Then

                name25 = " فاتورة مرتجع مبيع"
                name26 = "ارجاع قيمة فاتورة نقدية"
                name29 = "خصم ممنوح فاتورة مرتجع مبيع"
                name30 = "مصاريف نقل فاتورة مرتجع مبيع"
                If bas400 = "1" Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            End If

            ' Copies the selected price type into the Arabic/English pair PRICE_A/PRICE_E. An
            ' unlisted choice keeps the earlier pair.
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
            ' New-invoice path. The save confirmation appears only when tajahl is "0" and bas401
            ' is "1".
            If add_fa = "0" Then


                If tajahl = "0" Then
                    If bas401 = "1" Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If


                Sa()


                ' After Sa, bas431 values 1, 2 and 4 run ToolStripButton10, 5 runs
                ' ToolStripButton12, and 6 runs ToolStripSplitButton3. Other values run none of
                ' these. ToolStripButton1_Click then always runs to clear the form for the next
                ' invoice.
                If bas431 = 1 Or bas431 = 2 Or bas431 = 4 Then
                    ToolStripButton10_Click(sender, e) 'معالجة
                ElseIf bas431 = 5 Then
                    ToolStripButton12_Click(sender, e) 'معالجة
                ElseIf bas431 = 6 Then
                    ToolStripSplitButton3_ButtonClick(sender, e)
                End If
                ToolStripButton1_Click(sender, e) 'جديد
                If bas401 = "1" Then
                    ProgressBar1.Value = 100
                End If

                ' Returns focus to the default instance of Form76 once the new invoice is saved.
                Form76.Activate()
                Form76.BringToFront()


            ElseIf add_fa = "1" Then


                'من شاشة تعديل الفواتير 
                If tajahl = "0" Then
                    ' Edit path. The confirmation needs tajahl "0", msg1_103 "1" and bas401 "1",
                    ' and it is worded in Arabic for close_lan 1 or 3 and in English for 2.
                    If msg1_103 = "1" Then

                        If bas401 = "1" Then
                            If close_lan = "1" Or close_lan = "3" Then
                                If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                    Exit Sub
                                End If
                            ElseIf close_lan = "2" Then
                                If MessageBox.Show("Are you sure you want to modify this bill", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If

                ' The permission check comes after the confirmation. A user without uresellu "1"
                ' can confirm and still be stopped before Upd runs.
                If uresellu <> "1" Then

                    MsgBox("عذراً لاتملك صلاحية تعديل هذه الفاتورة", 64 + 524288, "تنبيه")

                    Exit Sub
                End If
                Upd()

                ' tajahl and dkyf are cleared only after a completed update. Unlike the
                ' new-invoice path, bas431 value 6 runs no handler here, and
                ' ToolStripTextBox1_Leave runs instead of clearing the form.
                tajahl = "0"
                dkyf = "0"
                If bas401 = "1" Then
                    ProgressBar1.Value = 100
                    If msg1_103 = "1" Then
                        MsgBox("تمت عملية التعديل بنجاح", 64 + 524288, "تنبيه")
                    End If
                End If

                If bas431 = 1 Or bas431 = 2 Or bas431 = 4 Then
                    ToolStripButton10_Click(sender, e) 'معالجة
                ElseIf bas431 = 5 Then
                    ToolStripButton12_Click(sender, e) 'معالجة
                End If
                ToolStripTextBox1_Leave(sender, e) 'Leave

            End If
            ' These resets are reached only when a save or update path runs to the end. Early
            ' exits keep the current tajahl and clos1. Finally still zeroes the progress bar on
            ' every exit.
            tajahl = "0"
            ProgressBar1.Value = "0"
            clos1 = "0"
            Exit Sub
        Catch ee As Exception
            ' The error is shown and not rethrown. If Sa or Upd fails partway, whatever they
            ' already completed stays, and the post-save handlers do not run.
            MsgBox(ee.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally
            ProgressBar1.Value = "0"
        End Try
    End Sub
End Class
