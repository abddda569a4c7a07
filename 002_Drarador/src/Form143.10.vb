' Saves a sales invoice from the form after a chain of checks, and checks stock limits for each
' invoice row. ToolStripButton2_Click checks the cost centre, the customer account, the item
' limits and the credit ceilings, then fills shared fields with labels, price type and description
' before calling sa() or upd(). For each grid row it calls mat_limit, which lists rows that cross
' a limit into ListView2 or ListView3 and sets the amok or amok1 flag that the click handler reads
' right after its loop. Much of the state is shared fields such as tajahl, clos1, add_fa and cr11,
' so the order of steps matters.
Imports System.Data.SqlClient
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If demo1 = 1 Then
                ' c_dem is called with "billt" only when demo1 is 1; if tajw then holds "d",
                ' GroupBox23 is shown, the save, edit and two menu entries are disabled, and
                ' nothing is saved.
                c_dem("billt")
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
            ' A blank TextBox8 is replaced by 0 before any saving step reads it.
            If TextBox8.Text.Trim = "" Then
                TextBox8.Text = 0
            End If
            ' EndEdit commits the cell being edited, so values typed into the grid are included in
            ' the checks and the save.
            DataGridView1.EndEdit()
            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the last row index, so zero matches gives -1. Any row for this name with
            ' mklfa8 = 0 blocks the save with a warning.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Exit Sub
            End If
            mklfa()
            refdata()
            ' datese is the invoice date as yyyy/MM/dd text; mat_limit later compares it with
            ' bdate in the movement table.
            datese = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            m400 = DateTimePicker2.Value.Minute
            h400 = DateTimePicker2.Value.Hour
            For_time(h400, m400)
            tt_time = Tdatet

            lap_datagridveiw1()
            ' cr11 is read after lap_datagridveiw1 and is used below as the last grid row index; a
            ' negative value ends the save silently.
            If cr11 < 0 Then
                Exit Sub
            End If
            ' And binds tighter than Or, so this reads as blank name with the Arabic credit label,
            ' or blank name with "Credit"; either case stops the save and returns focus to
            ' TextBox2.
            If TextBox2.Text.Trim = "" And ComboBox1.Text = "آجل" Or TextBox2.Text.Trim = "" And ComboBox1.Text = "Credit" Then
                If MessageBox.Show("! يرجى ادخال اسم زبون لهذه الفاتورة ", "تنبيه", MessageBoxButtons.OK) = System.Windows.Forms.DialogResult.OK Then
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            If TextBox2.Text <> "" Then


                strSQL1 = "select * from treetable where acom = @acom and cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", TextBox2.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' When no treetable row has acom equal to TextBox2 and cchek = 1, Yes lets the
                ' save go on with this name; any other answer sets clos1 = 1 and stops.
                If kk2 < 0 Then
                    If MessageBox.Show("الرجاء التحقق من اسم حساب الزبون؟", "تنبيه", MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                        TextBox2.Select()
                        TextBox2.Focus()
                        TextBox2.SelectAll()
                        clos1 = 1
                        Exit Sub
                    End If
                End If

            End If
            ' Limit checks run only while tajahl is 0; tajahl is set back to 0 once a save or edit
            ' finishes.
            If tajahl = 0 Then
                If bas29 = 1 Then
                    ListView3.Items.Clear()
                    amok = 0
                    If add_fa = 0 Then
                        ' Each grid row from 0 to cr11 passes Column1 as the item key, Val of
                        ' Column3 as the amount and Column4 as the unit name; mode 1 fills
                        ' ListView3 and sets amok.
                        For ty = 0 To cr11
                            mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 1)
                        Next
                    End If
                    ' A row that crossed a limit opens GroupBox22 on ListView3, sets clos1 = 1 and
                    ' stops the save.
                    If amok = 1 Then
                        GroupBox22.Visible = True
                        ListView2.Visible = False
                        ListView3.Visible = True
                        ListView3.BringToFront()
                        GroupBox22.BringToFront()
                        clos1 = 1
                        Exit Sub
                    End If
                End If
                If bas31 = 1 Then
                    ListView2.Items.Clear()
                    amok1 = 0
                    If add_fa = 0 Then
                        ' Mode 2 fills ListView2 and sets amok1 for rows whose balance would drop
                        ' to zero or below.
                        For ty = 0 To cr11
                            mat_limit(DataGridView1.Rows(ty).Cells("Column1").Value, Val(DataGridView1.Rows(ty).Cells("Column3").Value), DataGridView1.Rows(ty).Cells("Column4").Value, datese, 2)
                        Next
                    End If
                    If amok1 = 1 Then
                        GroupBox22.Visible = True
                        ListView3.Visible = False
                        ListView2.Visible = True
                        ListView2.BringToFront()
                        GroupBox22.BringToFront()
                        clos1 = 1
                        Exit Sub
                    End If
                End If
            End If

            If TextBox2.Text <> "" Then
                creditt("treetable", TextBox2.Text.Trim)

            End If
            ' A zero or negative depdt skips this check. Example: TextBox17 300 plus Label29 800
            ' gives 1100, which is at least a depdt of 1000, so the user must press OK to go on.
            If depdt > 0 Then
                If Val(TextBox17.Text) + Val(Label29.Text) >= depdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد " + depdt.ToString + " المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If
            If cepdt > 0 Then
                ' Same pattern for cepdt, using Label29 minus TextBox17; Cancel stops the save.
                If Val(Label29.Text) - Val(TextBox17.Text) >= cepdt Then
                    If MessageBox.Show("لقد تجاوزت الاعتماد " + cepdt.ToString + " المخصص لهذا الزبون هل تريد التجاهل والمتابعة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                        Exit Sub
                    End If
                End If
            End If
            ' Val of a blank or non-numeric TextBox4 is 0, so the due date in det3 equals the
            ' invoice date; 30 gives the invoice date plus 30 days.
            d_t = Val(TextBox4.Text.Trim)
            det3.Value = DateTimePicker1.Value.AddDays(d_t)

            datese_ne = Format(det3.Value, "yyyy/MM/dd")
            ' Each branch sets an Arabic and an English label plus a code in KIND_R; if ComboBox1
            ' matches none of the pairs, the KIND_ fields keep whatever they held before.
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
            ' close_lan "1" and "3" set the same Arabic texts, "2" sets English ones, and any
            ' other value leaves name25 to name30 and decl unchanged.
            If close_lan = "1" Then
                name25 = "فاتورة طلبيات بيع"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"
                name29 = "حسم ممنوح على فاتورة طلبيات بيع"
                name30 = "مصاريف نقل فاتورة مبيع"
                ' With snscub = 1 the description in decl gets now_number_bill and TextBox7
                ' appended after the text of TextBox3.
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim + " رقمها " + now_number_bill.ToString + " كشفها " + TextBox7.Text.Trim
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
                    decl = TextBox3.Text.Trim + " Invoice number " + now_number_bill.ToString + " Bonds number " + TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If

            ElseIf close_lan = "3" Then
                name25 = "فاتورة طلبيات بيع"
                name26 = "تسديد قيمة فاتورة نقدية"
                name27 = "دفعة1 على فاتورة مبيع على دفعتين وصلها"
                name28 = "ذمة على فاتورة مبيع وصلها"
                name29 = "حسم ممنوح على فاتورة طلبيات بيع"
                name30 = "مصاريف نقل فاتورة مبيع"
                If snscub = 1 Then
                    decl = TextBox3.Text.Trim + " رقمها " + now_number_bill.ToString + " كشفها " + TextBox7.Text.Trim
                Else
                    decl = TextBox3.Text.Trim
                End If
            End If
            ' Every accepted price type, Arabic or English, sets the same PRICE_A and PRICE_E
            ' pair; unmatched text leaves both unchanged.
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
            ' add_fa 0 leads to sa() and add_fa 1 to upd(); the confirmation box appears only when
            ' tajahl is 0 and bas25 is 1.
            If add_fa = 0 Then
                If tajahl = 0 Then
                    If bas25 = 1 Then
                        If MessageBox.Show("هل تريد حفظ الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                sa()
                ' After saving, bas26 of 1, 2 or 4 runs the ToolStripMenuItem28 handler, 5 runs
                ' the split button handler, and other values run neither.
                If bas26 = 1 Or bas26 = 2 Or bas26 = 4 Then
                    ToolStripMenuItem28_Click(sender, e)
                ElseIf bas26 = 5 Then
                    ToolStripSplitButton1_ButtonClick(sender, e)
                End If
                ' ToolStripButton1_Click runs after every save on this path, then Form76 is
                ' brought forward.
                ToolStripButton1_Click(sender, e)

                If bas25 = 1 Then
                    ProgressBar1.Value = 100
                End If
                Form76.Activate()
                Form76.BringToFront()
            ElseIf add_fa = 1 Then
                If tajahl = 0 Then
                    If bas25 = 1 Then
                        If MessageBox.Show("هل تريد تعديل هذه الفاتورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If
                ' The first pass of an edit with save11 = 0 and depk 1 or 2 only opens Panel2,
                ' centred on the form, and sets dkyf = 1. upd() is not reached in that pass.
                ' Label102 subtracts the two values, and a blank or non-numeric text counts as 0.
                If save11 = 0 Then
                    If depk = 1 Or depk = 2 Then
                        Label98.Text = TextBox7.Text.Trim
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
                        dkyf = 1
                        Exit Sub
                    End If
                End If
                ' upd() is reached on the second pass, or at once when save11 is not 0 or depk is
                ' not 1 or 2; dkyf and tajahl are cleared after it.
                upd()
                tajahl = 0
                dkyf = 0
                If bas25 = 1 Then
                    ProgressBar1.Value = 100
                    MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                End If
                If bas26 = 1 Or bas26 = 2 Or bas26 = 4 Then
                    ToolStripMenuItem28_Click(sender, e)
                ElseIf bas26 = 5 Then
                    ToolStripSplitButton1_ButtonClick(sender, e)
                End If
                ' The edit path ends by calling the ToolStripTextBox1 Leave handler directly.
                ToolStripTextBox1_Leave(sender, e)
            End If
            ' These resets run only when the method reaches its end; an early Exit Sub leaves
            ' clos1 as set above.
            tajahl = 0
            ProgressBar1.Value = 0
            clos1 = 0

        Catch ex As Exception
            ' Any exception is shown in a message box and not rethrown, so the save just stops at
            ' the failing step.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2542")
        Finally

            ' Finally clears the progress bar on every exit, including the early Exit Sub paths
            ' and exceptions.
            ProgressBar1.Value = 0
        End Try

    End Sub
    ''' <summary>
    ''' t1 is matched against the item keys, t2 is the amount, t3 is the unit name, t4 is the cutoff
    ''' date and t5 picks the mode: 1 checks ul and ll into ListView3, 2 checks for a balance at or
    ''' below zero into ListView2.
    ''' </summary>
    Sub mat_limit(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As Integer)
        Dim d1 As Decimal
        Dim a1 As Decimal
        Dim a2 As Decimal
        Dim ur As Decimal
        Dim ml As Decimal
        Dim q2 As Decimal
        Try
            Dim dar1 As DataRow
            Dim ds As DataSet = New DataSet
            Dim strSQL As String
            Dim k5 As Integer
            strSQL = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"
            Dim data_adapter5 As SqlDataAdapter = New SqlDataAdapter(strSQL, CSUD)
            ' A Nothing key is sent as an empty string.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            ds = New DataSet
            data_adapter5.Fill(ds)
            Dim s1 As String
            Dim s2 As String
            Dim s3 As String
            Dim nam As String
            Dim sub1 As Decimal
            Dim sub2 As Decimal
            k5 = ds.Tables(0).Rows.Count - 1
            ' k5 = 0 means exactly one item matched; no match or several matches end the check
            ' without listing anything.
            If k5 = 0 Then
                dar1 = ds.Tables(0).Rows(k5)
                ' ul and ll are not local, so the values of the last item checked stay in them
                ' after the call.
                ul = dar1("ulimit")
                ll = dar1("llimit")
                sub1 = dar1("sub1")
                sub2 = dar1("sub2")
                s1 = dar1("unite1")
                s2 = dar1("unite2")
                s3 = dar1("unite3")
                nam = dar1("mname")
                ' Items whose mchek equals 5 are never checked.
                If CStr(dar1("mchek")) = 5 Then
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' With both limits 0, mode 1 has nothing to test and returns, while mode 2 still
            ' checks the balance.
            If ul = 0 And ll = 0 Then
                If t5 = 1 Then
                    Exit Sub
                End If
            End If


            ' d1 is the amount scaled by the unit factor: 3 of unit2 with sub1 = 12 gives 36. A
            ' unit matching none of the three names leaves d1 at 0.
            If t3 = s1 Then
                d1 = t2 * 1
            ElseIf t3 = s2 Then
                d1 = t2 * Convert.ToDouble(sub1)
            ElseIf t3 = s3 Then
                d1 = t2 * Convert.ToDouble(sub2)
            End If
            Dim t_t As String
            t_t = Get_t(t1, 1)
            ' The table name comes from Get_t(t1, 1) and is joined into the SQL text; only the
            ' date is passed as a parameter.
            strSQL = "select * from " + t_t + " where bdate <= @bdate"
            Dim data_adapter10 As SqlDataAdapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter10.SelectCommand.Parameters.AddWithValue("@bdate", If(t4, ""))
            ds = New DataSet
            data_adapter10.Fill(ds)
            k5 = ds.Tables(0).Rows.Count - 1
            Dim in_in As Decimal
            Dim in_out As Decimal
            Dim bal_in As Decimal
            Dim bal_out As Decimal
            If k5 >= 0 Then
                ' Movements up to the date are summed. Example: a_in totals 100 and a_out totals
                ' 40, so bal_in is 60, and with d1 = 36 bal_out is 24.
                For i = 0 To k5
                    dar1 = ds.Tables(0).Rows(i)
                    in_in += dar1("a_in")
                    in_out += dar1("a_out")
                Next
                bal_in = in_in - in_out
                bal_out = bal_in - d1
            Else
                bal_in = 0
                bal_out = bal_in - d1
            End If

            ' Each balance is formatted with countn and parsed back, so it is rounded to whatever
            ' that format string allows before any comparison.
            bal_in = CDbl(bal_in.ToString(countn))
            bal_out = CDbl(bal_out.ToString(countn))
            If t5 = 2 Then
                ' In mode 2 only a balance at or below 0 after this row is listed, with a1 and a2
                ' multiplied by the same unit factor used for d1.
                If bal_out <= 0 Then
                    If t3 = s1 Then
                        a1 = bal_in * 1
                        a2 = bal_out * 1
                    ElseIf t3 = s2 Then
                        a1 = bal_in * sub1
                        a2 = bal_out * sub1

                    ElseIf t3 = s3 Then
                        a1 = bal_in * sub2
                        a2 = bal_out * sub2

                    End If
                    amok1 = 1
                    ' ListView2 columns are key, mname, balance before, amount as entered, balance
                    ' after and unit.
                    item = ListView2.Items.Add(t1)
                    item.SubItems.Add(nam) 'mname
                    item.SubItems.Add(a1)
                    item.SubItems.Add(t2)
                    item.SubItems.Add(a2)
                    item.SubItems.Add(t3) 'unite
                End If
            End If


            If t5 = 1 Then
                Dim limit_hit As Boolean = False
                ' ul is tested first, so a balance meeting both tests gets qq from ul. Example: ul
                ' 10, ll 50 and bal_out 5 give qq = -5, while bal_out 24 meets neither test and
                ' returns.
                If bal_out <= ul Then
                    qq = bal_out - ul
                    amok = 1
                    limit_hit = True
                ElseIf bal_out >= ll Then
                    qq = bal_out - ll
                    amok = 1
                    limit_hit = True
                End If
                If Not limit_hit Then
                    Exit Sub
                End If
                ul = CDbl(ul.ToString(countn))
                ll = CDbl(ll.ToString(countn))
                If t3 = s1 Then
                    a1 = bal_in * 1
                    a2 = bal_out * 1
                    ur = ul * 1
                    ml = ll * 1
                    q2 = qq * 1
                ElseIf t3 = s2 Then
                    a1 = bal_in * sub1
                    a2 = bal_out * sub1
                    ur = ul * sub1
                    ml = ll * sub1
                    q2 = qq * sub1
                ElseIf t3 = s3 Then
                    a1 = bal_in * sub2
                    a2 = bal_out * sub2
                    ur = ul * sub2
                    ml = ll * sub2
                    q2 = qq * sub2

                End If

                ' ListView3 columns are key, mname, balance before, amount, balance after, the two
                ' limits, the difference and unit.
                item = ListView3.Items.Add(t1)
                item.SubItems.Add(nam) 'mname
                item.SubItems.Add(a1)
                item.SubItems.Add(t2)
                item.SubItems.Add(a2)
                item.SubItems.Add(ur)
                item.SubItems.Add(ml)
                item.SubItems.Add(q2)
                item.SubItems.Add(t3) 'unite

            End If
        Catch ex As Exception
            ' An error is shown and the item is skipped; the caller's loop goes on to the next
            ' row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1636")
        End Try
    End Sub

End Class
