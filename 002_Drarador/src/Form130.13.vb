' Validates and then saves or modifies a sales invoice when ToolStripButton2 is clicked, working
' through the Form130 grids, text boxes and shared module variables. One handler runs a fixed
' chain: a demo gate, a cost-centre check, item-type coding for every DataGridView1 row, customer
' and credit-limit checks, then the invoice kind, language texts and price level held in shared
' variables. The save itself goes to sa or upd, picked by add_fa and gated by permission flags.
' Any early exit leaves the database untouched, and the Finally block always restores the cursor
' and progress bar.
Imports System.Data.SqlClient

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Stays Nothing and is passed to DataGridView2_CellEndEdit further down, so that handler
        ' receives no cell position when it is called from here.
        Dim cellArgs As DataGridViewCellEventArgs = Nothing

        Try

            ' Both pickers are reset to the current moment on every click, so the invoice date and
            ' time always come from the moment of saving, not from what the user picked;
            ' DateTimePicker3 is not reset.
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now

            ' In demo mode, a tajw value of "d" after c_demm shows GroupBox23 and disables the
            ' save and modify buttons before anything is validated.
            If demo1 = 1 Then
                Call c_demm("drarador36")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            ' A match on the name in ComboBox19 with mklfa8 = 0 blocks the save, and the message
            ' asks the user to choose a sub cost centre instead.
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            ' Rows.Count - 1 is the index of the last row, so any value of 0 or more means at
            ' least one row matched; the same pattern is used for kk17 below.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            Call mklfa()

            Call refdata()

            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese3 = Format(DateTimePicker3.Value, "yyyy/MM/dd")
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            Call For_time(h400, m400)
            tt_time = Tdatet

            Call lap_datagridveiw1()
            ' The loop below runs from 0 to cr11, so cr11 serves as the last row index, and a
            ' negative value ends the click silently.
            If cr11 < 0 Then
                Exit Sub
            End If

            For aa As Integer = 0 To cr11
                ' A row with a zero width or height stops the whole save at that row. Rows already
                ' coded earlier in this loop keep their new Column16 value.
                If Val(DataGridView1.Rows(aa).Cells("Column12").Value) = "0" Or Val(DataGridView1.Rows(aa).Cells("Column13").Value) = "0" Then
                    MsgBox(DataGridView1.Rows(aa).Cells("Column1").Value & " " & " الرجاء تحديد العرض والارتفاع للمادة رقم", MsgBoxStyle.Exclamation, "DorroRio - R1252")
                    Exit Sub
                End If

                ' Code 1 is the default, so an item missing from drarador025, or with a taa03 not
                ' listed below, is saved as type 1.
                DataGridView1.Rows(aa).Cells("Column16").Value = "1"
                strSQL17 = "select * from drarador025 where taa01 = @taa01"
                data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@taa01", "" & DataGridView1.Rows(aa).Cells("Column1").Value)
                data_set17 = New DataSet()
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                If kk17 >= 0 Then
                    ' When several drarador025 rows share the same taa01, the last one returned
                    ' decides the type.
                    data_row17 = data_set17.Tables(0).Rows(kk17)
                    If data_row17.Item("taa03") = "معدنية 2.5" Then
                        DataGridView1.Rows(aa).Cells("Column16").Value = "1"
                    ElseIf data_row17.Item("taa03") = "معدنية 5" Then
                        DataGridView1.Rows(aa).Cells("Column16").Value = "2"
                    ElseIf data_row17.Item("taa03") = "خشب 5" Then
                        DataGridView1.Rows(aa).Cells("Column16").Value = "3"
                    ElseIf data_row17.Item("taa03") = "عامودية" Then
                        ' Types 4, 6 and 7 need an opening value in Column14; an empty cell stops
                        ' the save with a prompt.
                        If DataGridView1.Rows(aa).Cells("Column14").Value = "" Then
                            MsgBox("الرجاء تحديد فتحة الستارة المطلوبة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                        DataGridView1.Rows(aa).Cells("Column16").Value = "4"
                    ElseIf data_row17.Item("taa03") = "الروماني" Then
                        ' Type 5 never keeps an opening value, so Column14 is cleared before
                        ' saving.
                        DataGridView1.Rows(aa).Cells("Column14").Value = ""
                        DataGridView1.Rows(aa).Cells("Column16").Value = "5"
                    ElseIf data_row17.Item("taa03") = "الرول" Then
                        If DataGridView1.Rows(aa).Cells("Column14").Value = "" Then
                            MsgBox("الرجاء تحديد فتحة الستارة المطلوبة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                        DataGridView1.Rows(aa).Cells("Column16").Value = "6"
                    ElseIf data_row17.Item("taa03") = "ابواب" Then
                        If DataGridView1.Rows(aa).Cells("Column14").Value = "" Then
                            MsgBox("الرجاء تحديد فتحة الباب المطلوبة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                        DataGridView1.Rows(aa).Cells("Column16").Value = "7"
                    End If
                End If
            Next


            ' And binds tighter than Or, so this reads as (empty customer And Arabic credit) Or
            ' (empty customer And English credit); cash and card invoices may have no customer.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then
                ' The dialog has only an OK button, so this branch moves focus back to the
                ' customer box and ends the click.
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If

            If TextBox2.Text <> "" Then
                strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ' An unknown customer account is only a warning: answering Yes carries on with
                    ' the save, and any other answer sets clos1 to 1 and returns to the text box.
                    If MessageBox.Show("الرجاء التحقق من اسم حساب الزبون؟", "تنبيه", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        clos1 = 1
                        Exit Sub
                    End If
                End If
            End If

            If TextBox2.Text <> "" Then
                ' creditt runs only when a customer name is present; depdt and cepdt are read
                ' right after it.
                Call creditt("treetable", TextBox2.Text.Trim)
            End If

            If depdt > 0 Then
                ' Example: with depdt 1000, TextBox17 at 300 and Label29 at 800, the sum is 1100,
                ' which is at least 1000, so the user must press OK to go on. A depdt of 0 skips
                ' the check.
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & depdt & "  المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
            End If

            If cepdt > 0 Then
                ' The second limit uses the difference Label29 minus TextBox17. With cepdt 500,
                ' Label29 at 900 and TextBox17 at 300, the difference is 600, so the user is asked
                ' to confirm.
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد  " & cepdt & "  المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' Committing pending cell edits in both grids before the totals handler runs makes
            ' sure an edit still in progress is counted in the saved values.
            DataGridView1.EndEdit()

            DataGridView2.EndEdit()

            DataGridView2_CellEndEdit(sender, cellArgs)

            d_t = Val(TextBox4.Text.Trim)

            ' The due date is the invoice date plus TextBox4 days, so 30 gives a date 30 days
            ' later. Val returns 0 for non-numeric text, which makes the due date equal to the
            ' invoice date.
            det3.Value = DateTimePicker1.Value.AddDays(d_t)
            datese_ne = Format(det3.Value, "yyyy/MM/dd")

            ' Only credit invoices carry a balance in balnc_i; cash and card set it to 0. If
            ' ComboBox1 matches none of the six texts, the KIND_ variables and balnc_i keep
            ' whatever values they held before.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                KIND_A = "مبيع آجل"
                KIND_E = "Credit Sales"
                KIND_R = "i21"
                KIND_BA = "آجل"
                KIND_BE = "Credit"
                balnc_i = Val(TextBox17.Text.Trim)
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                KIND_A = "مبيع نقدي"
                KIND_E = "Cash Sales"
                KIND_R = "i22"
                KIND_BA = "نقدي"
                KIND_BE = "Cash"
                balnc_i = 0
            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                KIND_A = "مبيع بطاقة"
                KIND_E = "Card Sales"
                KIND_R = "i23"
                KIND_BA = "بطاقة"
                KIND_BE = "Card"
                balnc_i = 0
            End If

            ' Languages 1 and 3 get the same Arabic texts and 2 gets English. Any other close_lan
            ' value leaves name25 to name30 and decl unchanged.
            If close_lan = "1" Then
                name25 = "فاتورة مبيعات"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"
                name29 = "حسم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"

                ' With snscub set to 1, the description also carries now_number_bill and the
                ' TextBox7 value; otherwise it is just the TextBox3 text.
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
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
                name29 = "حسم ممنوح على فاتورة مبيع"
                name30 = "مصاريف نقل فاتورة مبيع"

                If snscub = 1 Then
                    decl = TextBox3.Text.Trim & " رقمها " & now_number_bill & " كشفها " & TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If

            End If


            ' The Arabic and English names of the price level are both stored, whichever language
            ' the combo box shows, so later code can use either one.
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
            ElseIf ComboBox6.Text = "مستهلك" Or ComboBox6.Text = "Customer" Then
                PRICE_A = "مستهلك"
                PRICE_E = "Customer"
            ElseIf ComboBox6.Text = "آخر بيع" Or ComboBox6.Text = "Last sale" Then
                PRICE_A = "آخر بيع"
                PRICE_E = "Last sale"
            ElseIf ComboBox6.Text = "سعرآخر بيع للزبون" Or ComboBox6.Text = "Last sale customer price" Then
                PRICE_A = "سعرآخر بيع للزبون"
                PRICE_E = "Last sale customer price"
            End If

            ' The wait cursor set here is reset in Finally, so every Exit Sub below still restores
            ' the normal cursor.
            Me.Cursor = Cursors.WaitCursor

            ' add_fa 0 leads to sa and add_fa 1 leads to upd, each behind its own permission flag:
            ' uc22 for the first and uc23 for the second.
            If add_fa = 0 Then
                If uc22 = 0 Then
                    MsgBox("أنت لاتملك صلاحية حفظ فاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' The confirmation appears only when tajahl is 0 and bas25 is 1. Cancelling ends
                ' the click before sa runs.
                If tajahl = 0 AndAlso bas25 = 1 Then
                    If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If

                ' The success message and the full progress bar also depend on bas25 being 1; with
                ' any other value, sa runs with no confirmation and no feedback.
                Call sa()

                If bas25 = 1 Then
                    ProgressBar1.Value = 100

                    MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If

                ToolStripButton4.Enabled = True
            ElseIf add_fa = 1 Then
                If uc23 = 0 Then
                    MsgBox("أنت لاتملك صلاحية تعديل فاتورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' taa47 controls editing: 1 blocks the change and disables both buttons, while 0
                ' and 2 enable them, and only 2 shows ToolStripLabel6.
                If taa47 = 0 Then
                    ToolStripButton4.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripLabel6.Visible = False
                ElseIf taa47 = 1 Then
                    MsgBox("لايمكن تعديل فاتورة ولد لها أمر تشغيل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ToolStripButton4.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripLabel6.Visible = False
                    Exit Sub
                ElseIf taa47 = 2 Then
                    ToolStripButton4.Enabled = True
                    ToolStripButton3.Enabled = True
                    ToolStripLabel6.Visible = True
                End If

                If tajahl = 0 AndAlso bas25 = 1 Then
                    If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
                    Else
                        Exit Sub
                    End If
                End If

                ' Here upd is not called. Panel2 opens centred on the form and DataGridView1 is
                ' locked, and dkyf = 1 records that an edit is waiting for that panel. CDbl throws
                ' on empty or non-numeric text, and the Catch block then reports it.
                If save11 = 0 AndAlso (depk = 1 Or depk = 2) Then
                    Label98.Text = TextBox7.Text.Trim
                    Label99.Text = TextBox17.Text.Trim

                    ' Label102 shows the TextBox17 amount minus TextBox16; for example 500 and 200
                    ' give 300.
                    Label102.Text = CDbl(Label99.Text) - CDbl(TextBox16.Text.Trim)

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
                    ' Centring example: a form 600 high with a panel 200 high gives Top = 300 -
                    ' 100 = 200.
                    Panel2.Top = Me.Height / 2 - Panel2.Height / 2
                    Panel2.Left = Me.Width / 2 - Panel2.Width / 2
                    Panel2.Select()
                    TextBox16.Focus()

                    dkyf = 1

                    Exit Sub
                Else
                    Call upd()

                    ' After upd, tajahl and dkyf are cleared, so the next modify asks for
                    ' confirmation again and no pending panel edit is recorded.
                    tajahl = 0

                    dkyf = 0

                    If bas25 = 1 Then
                        ProgressBar1.Value = 100

                        MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If
                End If
            End If

            ' These resets run only when the click finishes without an early exit; the Catch path
            ' leaves tajahl and clos1 as they were.
            tajahl = 0

            ProgressBar1.Value = 0

            clos1 = 0

        Catch ex As Exception
            ' Any exception in the chain, including a failed query or a bad numeric conversion, is
            ' shown as a message and not raised further.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally

            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
