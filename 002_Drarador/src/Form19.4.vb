' Builds an account statement for the account typed in TextBox1 in two stages that share the
' form's fields. The handler first confirms the account in mklfa. It then walks every ledger table
' that treetable lists, converts each entry dated inside the DateTimePicker range, and inserts it
' into drarador016 tagged with tarkhname. The second stage reads back only rows carrying that tag:
' either as a dated list with a running balance, or grouped by taa04 into one netted line per
' group. Totals and net balances go to labels, while the progress bars and DoEvents keep the form
' painting through the long loops.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class Form19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the report when Process1 exits. It reads every ledger for the typed account and
    ''' stores the converted rows in drarador016 under tarkhname. It then fills DataGridView1 when
    ''' RadioButton4 is checked, or DataGridView2 when RadioButton5 is checked.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        ' Every early Exit Sub below still passes through Finally, so the cursor and both progress
        ' bars are reset on every path out, including errors.
        Try
            ' doaa1 acts as a guard: when it holds 1 the handler does nothing at all.
            If doaa1 = 1 Then Exit Sub
            ' An account shorter than three characters after trimming is ignored, so no query runs
            ' for blank or partial input.
            If (TextBox1.Text.Trim = "") Or TextBox1.Text.Trim.Length < 3 Then Exit Sub
            ' The account must exist in mklfa with mklfa8 = 1 before any ledger is scanned; the
            ' value is bound as a parameter rather than spliced into the SQL.
            strSQL2 = "select * from mklfa where mklfa8 =1 and mklfa2 = @acc order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acc", TextBox1.Text.Trim)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' No matching mklfa row (kk2 = -1) clears TextBox1 and stops; on a single-line If both
            ' statements run only when the test is true.
            If kk2 < 0 Then TextBox1.Text = "" : Exit Sub
            ' The wait cursor is set only after the account check passes, so the cheap rejections
            ' above never flash it.
            Cursor = Cursors.WaitCursor
            '------------------------------------------------
            rdg2 = -1
            ' Called with the same table, column and value that every later read of drarador016
            ' filters on, and before any row of this run is inserted.
            delet_record90("drarador016", "taa50", tarkhname)
            '------------------------------------------------
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            Dim acc_code As String = ""
            Dim acc_name4 As String = ""
            Dim mgm33 As Decimal
            ' Both bounds are written as fixed-width year/month/day text, which is the form the
            ' ledger queries compare dedate against.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            '============================
            strSQL1 = "select * from treetable where cchek = '0' or cchek = '1' order by fraction"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k1 = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k1)
                acc_name1 = data_row1.Item("acom")
                acc_name3 = data_row1.Item("fraction")
                acc_code = data_row1.Item("anumber")
                acc_name4 = data_row1.Item("aname")
                ' The ledger table name is acom passed through Modify_table three times in a row;
                ' only the final result is used in the FROM clause.
                acc_name2 = Modify_table(acc_name1)
                acc_name2 = Modify_table(acc_name2)
                acc_name2 = Modify_table(acc_name2)
                ' Within a ledger, entries are read in date order, then by orderz, then by bkind
                ' descending; only the account is bound as a parameter.
                strSQL2 = "select * from " & acc_name2 & " where dedate >= '" & strtdate & "' and dedate <= '" & enddate & "' and acunt1 = @acc order by dedate asc, orderz asc, bkind desc "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acc", TextBox1.Text.Trim)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For k2 = 0 To kk2
                    '--------------------------------
                    data_row2 = data_set2.Tables(0).Rows(k2)
                    ' acunt4 holds a code compared with ComboBox5 and bas42, and acunt5 holds a
                    ' numeric factor; Val turns a non-numeric factor into 0.
                    amlla = data_row2("acunt4")
                    taamlla = Val(data_row2("acunt5"))
                    ' A blank code is treated as bas42 with factor 1, so older rows without a code
                    ' fall into the bas42 branches below.
                    If amlla = "" Then
                        amlla = bas42
                        taamlla = 1
                    End If
                    ' A zero factor is forced to 1 so the multiplication further down cannot wipe
                    ' out an amount.
                    If taamlla = 0 Then taamlla = 1
                    ' Which columns supply the amounts depends only on whether the code equals
                    ' bas42: bas42 rows read debt and credit, other rows read acunt2 and acunt3.
                    ' ComboBox5 takes part in the test but does not change the choice.
                    If amlla = ComboBox5.Text And amlla = bas42 Then
                        deb = data_row2("debt")
                        cre = data_row2("credit")
                    ElseIf amlla = ComboBox5.Text And amlla <> bas42 Then
                        ' A blank acunt2 or acunt3 counts as 0, so an entry with only one side
                        ' filled still yields a numeric pair.
                        If data_row2("acunt2") <> "" Then deb = data_row2("acunt2") Else deb = 0
                        If data_row2("acunt3") <> "" Then cre = data_row2("acunt3") Else cre = 0
                    ElseIf amlla <> ComboBox5.Text And amlla <> bas42 Then
                        If data_row2("acunt2") <> "" Then deb = data_row2("acunt2") Else deb = 0
                        If data_row2("acunt3") <> "" Then cre = data_row2("acunt3") Else cre = 0
                    ElseIf amlla <> ComboBox5.Text And amlla = bas42 Then
                        deb = data_row2("debt")
                        cre = data_row2("credit")
                    End If
                    '---------------------------------
                    If amlla <> ComboBox5.Text And amlla = bas42 Then
                        ' A blank, non-numeric or zero TextBox2 makes the divisor 1, so no
                        ' division by zero can occur; only positive amounts are scaled, so zero
                        ' and negative values pass through unchanged.
                        If deb > 0 Then deb = deb / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        If cre > 0 Then cre = cre / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                    ElseIf amlla <> ComboBox5.Text And amlla <> bas42 Then
                        ' The unscaled amounts are kept in deb11 and cre11 before conversion
                        ' overwrites deb and cre.
                        deb11 = deb
                        cre11 = cre
                        ' A row in some other code is first multiplied by its own factor and then
                        ' divided by TextBox2. Example: deb 500, acunt5 3, TextBox2 "2" gives 500
                        ' × 3 / 2 = 750.
                        If deb > 0 Then deb = (deb * taamlla) / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        If cre > 0 Then cre = (cre * taamlla) / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                    End If
                    '--------------------------------
                    insert_record003("drarador016", data_row2("dedate"), CDbl(Format(deb, countn)), CDbl(Format(cre, countn)), acc_name1, data_row2("declaration"), "0", data_row2("acunt4"), data_row2("acunt5"), "0", data_row2("bkind"), Val(data_row2("bnumber")), data_row2("orderz"), acc_name3, "0", acc_code, acc_name4, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname)
                    '---------------------------------
                    Sppr(k2, kk2)
                    ProgressBar2.Value = ppr
                    ' DoEvents lets the form repaint and update the bars while the loops run on
                    ' the UI thread.
                    Application.DoEvents()
                Next k2
                Sppr(k1, kk1)
                ProgressBar1.Value = ppr
                Application.DoEvents()
            Next k1
            '==================كوده شجره اب ==================================================================
            If RadioButton4.Checked = True Then
                Panel2.Visible = True : Panel3.Visible = False
                '-------------------------------------------
                If RadioButton1.Checked = True Then
                    strSQL3 = "select * from drarador016 where taa50 = '" & tarkhname & "' and taa03 = '0' order by taa01,taa12"
                ElseIf RadioButton2.Checked = True Then
                    strSQL3 = "select * from drarador016 where taa50 = '" & tarkhname & "' and taa02 = '0' order by taa01,taa12"
                ElseIf RadioButton3.Checked = True Then
                    strSQL3 = "select * from drarador016 where taa50 = '" & tarkhname & "' order by taa01,taa12"
                End If
                '-----------------------------------------------------
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                '------------------------------------
                If kk3 >= 0 Then
                    ' The grid receives kk3 + 2 rows in total; rows 0 through kk3 are filled
                    ' below, and the additional row stays empty.
                    DataGridView1.Rows.Add()
                    r_ssd = 0
                    DataGridView1.Rows.Add(kk3 + 1)
                    For k3 = 0 To kk3
                        '---------------------------------------
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        DataGridView1.Item(0, k3).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, k3).Value = data_row3.Item("taa02")
                        DataGridView1.Item(2, k3).Value = data_row3.Item("taa03")
                        DataGridView1.Item(3, k3).Value = data_row3.Item("taa04")
                        DataGridView1.Item(4, k3).Value = data_row3.Item("taa05")
                        ' r_ssd is a running debit-minus-credit balance in query order. Example: a
                        ' 100 debit then a 40 credit shows 100, then 60.
                        r_ssd = r_ssd + Val(data_row3.Item("taa02")) - Val(data_row3.Item("taa03"))
                        DataGridView1.Item(5, k3).Value = CDbl(Format(r_ssd, countn))
                        DataGridView1.Item(6, k3).Value = data_row3.Item("taa07")
                        DataGridView1.Item(7, k3).Value = data_row3.Item("taa08")
                        DataGridView1.Item(8, k3).Value = data_row3.Item("taa09")
                        DataGridView1.Item(9, k3).Value = data_row3.Item("taa10")
                        DataGridView1.Item(10, k3).Value = data_row3.Item("taa11")
                        '---------------------------------
                        Sppr(k3, kk3)
                        ProgressBar1.Value = ppr
                        Application.DoEvents()
                    Next k3
                End If
                '---------------------------------
                lap_datagridveiw1()
                '----------------------------
                mgm1 = 0 : mgm2 = 0
                ' Debit and credit totals are re-summed from grid columns 1 and 2 for rows 0
                ' through cr11, rather than taken from the query.
                For k = 0 To cr11
                    mgm1 += Val(DataGridView1.Item(1, k).Value)
                    mgm2 += Val(DataGridView1.Item(2, k).Value)
                Next
                Label25.Text = CDbl(mgm1.ToString(countn))
                Label21.Text = CDbl(mgm2.ToString(countn))
                ' Each total is rounded with countn before comparing, so the net goes to one side
                ' only. Example: 300 debit and 120 credit give Label23 = 180 and Label27 = 0;
                ' equal totals put 0 in both.
                If CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) > 0 Then
                    mgm33 = CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn))
                    mgm33 = CDbl(mgm33.ToString(countn))
                    Label23.Text = mgm33 : Label27.Text = 0
                ElseIf CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) < 0 Then
                    Label23.Text = 0
                    mgm33 = CDbl(mgm2.ToString(countn)) - CDbl(mgm1.ToString(countn))
                    mgm33 = mgm33.ToString(countn)
                    Label27.Text = mgm33
                Else
                    Label27.Text = 0 : Label23.Text = 0
                End If
                '-------------------------------------------------
                Label10.Text = Val(Label27.Text) + Val(Label25.Text)
                Label7.Text = Val(Label23.Text) + Val(Label21.Text)
                '----------------------------
            ElseIf RadioButton5.Checked = True Then
                Panel2.Visible = False : Panel3.Visible = True
                ' Ordering by taa04 makes rows of the same group adjacent, so the loop below can
                ' spot a new group by comparing each row's taa04 with the previous one.
                strSQL3 = "select * from drarador016 where taa50 = '" & tarkhname & "' order by taa04"
                '------------------------------------
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                '------------------------------------
                For k3 = 0 To kk3
                    '---------------------------------------
                    data_row3 = data_set3.Tables(0).Rows(k3)
                    '----------------------------------------------
                    If k3 = 0 Then
                        ' The first row always opens a group. r1_n2 remembers the last group
                        ' handled, so later rows with the same taa04 are skipped. Example: taa04
                        ' values A, A, B query A at row 0, skip row 1, and query B at row 2.
                        r1_n1 = data_row3("taa04")
                        r1_n2 = r1_n1
                        ' The group query fetches every tagged row sharing this taa04, so the
                        ' totals cover the whole group, not just the rows seen so far.
                        strSQL4 = "select * from drarador016 where taa50 = '" & tarkhname & "' and taa04 = @name "
                        '------------------------------------
                        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                        data_adapter4.SelectCommand.Parameters.AddWithValue("@name", r1_n1)
                        data_set4 = New DataSet
                        data_adapter4.Fill(data_set4)
                        kk4 = data_set4.Tables(0).Rows.Count - 1
                        '------------------------------------
                        deb_to = 0 : cre_to = 0
                        For k4 = 0 To kk4
                            data_row4 = data_set4.Tables(0).Rows(k4)
                            deb_to += Val(data_row4("taa02"))
                            cre_to += Val(data_row4("taa03"))
                        Next
                        ' The group's gross totals are reduced to a single net side. Example:
                        ' debit 500 and credit 200 give deb_to1 = 300 and cre_to1 = 0.
                        If deb_to > cre_to Then
                            deb_to1 = deb_to - cre_to
                            cre_to1 = 0
                        ElseIf deb_to < cre_to Then
                            deb_to1 = 0
                            cre_to1 = cre_to - deb_to
                        ElseIf deb_to = cre_to Then
                            deb_to1 = 0 : cre_to1 = 0
                        End If
                        '--------------------------------------------
                        If RadioButton1.Checked And deb_to1 > 0 Then
                            DataGridView2.Rows.Add()
                            ' rdg2 starts at -1 before the loops, so the first group written lands
                            ' at row 0 and each later group at the next index.
                            rdg2 += 1
                            DataGridView2.Item(0, rdg2).Value = r1_n1
                            ' taa15 and taa16 come from the group's first row in the ordered read.
                            ' taa13 comes from the last row returned by the group query, and
                            ' columns 3 and 4 are always written as 0.
                            DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                            DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                            DataGridView2.Item(3, rdg2).Value = 0
                            DataGridView2.Item(4, rdg2).Value = 0
                            DataGridView2.Item(5, rdg2).Value = deb_to
                            DataGridView2.Item(6, rdg2).Value = cre_to
                            DataGridView2.Item(7, rdg2).Value = deb_to1
                            DataGridView2.Item(8, rdg2).Value = cre_to1
                            DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                        ElseIf RadioButton2.Checked And cre_to1 > 0 Then
                            DataGridView2.Rows.Add()
                            rdg2 += 1
                            DataGridView2.Item(0, rdg2).Value = r1_n1
                            DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                            DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                            DataGridView2.Item(3, rdg2).Value = 0
                            DataGridView2.Item(4, rdg2).Value = 0
                            DataGridView2.Item(5, rdg2).Value = deb_to
                            DataGridView2.Item(6, rdg2).Value = cre_to
                            DataGridView2.Item(7, rdg2).Value = deb_to1
                            DataGridView2.Item(8, rdg2).Value = cre_to1
                            DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                        ElseIf RadioButton3.Checked Then
                            DataGridView2.Rows.Add()
                            rdg2 += 1
                            DataGridView2.Item(0, rdg2).Value = r1_n1
                            DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                            DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                            DataGridView2.Item(3, rdg2).Value = 0
                            DataGridView2.Item(4, rdg2).Value = 0
                            DataGridView2.Item(5, rdg2).Value = deb_to
                            DataGridView2.Item(6, rdg2).Value = cre_to
                            DataGridView2.Item(7, rdg2).Value = deb_to1
                            DataGridView2.Item(8, rdg2).Value = cre_to1
                            DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                        End If
                    Else
                        r1_n1 = data_row3("taa04")
                        ' A group's totals are computed once, when its first row appears; the
                        ' following rows of the same group fall through to the progress update.
                        If r1_n1 <> r1_n2 Then
                            strSQL4 = "select * from drarador016 where taa50 = '" & tarkhname & "' and taa04 = @name "
                            '------------------------------------
                            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", r1_n1)
                            data_set4 = New DataSet
                            data_adapter4.Fill(data_set4)
                            kk4 = data_set4.Tables(0).Rows.Count - 1
                            '------------------------------------
                            deb_to = 0 : cre_to = 0
                            For k4 = 0 To kk4
                                data_row4 = data_set4.Tables(0).Rows(k4)
                                deb_to += Val(data_row4("taa02"))
                                cre_to += Val(data_row4("taa03"))
                            Next
                            If deb_to > cre_to Then
                                deb_to1 = deb_to - cre_to
                                cre_to1 = 0
                            ElseIf deb_to < cre_to Then
                                deb_to1 = 0
                                cre_to1 = cre_to - deb_to
                            ElseIf deb_to = cre_to Then
                                deb_to1 = 0 : cre_to1 = 0
                            End If
                            '--------------------------------------------
                            If RadioButton1.Checked And deb_to1 > 0 Then
                                DataGridView2.Rows.Add()
                                rdg2 += 1
                                DataGridView2.Item(0, rdg2).Value = r1_n1
                                DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                                DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                                DataGridView2.Item(3, rdg2).Value = 0
                                DataGridView2.Item(4, rdg2).Value = 0
                                DataGridView2.Item(5, rdg2).Value = deb_to
                                DataGridView2.Item(6, rdg2).Value = cre_to
                                DataGridView2.Item(7, rdg2).Value = deb_to1
                                DataGridView2.Item(8, rdg2).Value = cre_to1
                                DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                            ElseIf RadioButton2.Checked And cre_to1 > 0 Then
                                DataGridView2.Rows.Add()
                                rdg2 += 1
                                DataGridView2.Item(0, rdg2).Value = r1_n1
                                DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                                DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                                DataGridView2.Item(3, rdg2).Value = 0
                                DataGridView2.Item(4, rdg2).Value = 0
                                DataGridView2.Item(5, rdg2).Value = deb_to
                                DataGridView2.Item(6, rdg2).Value = cre_to
                                DataGridView2.Item(7, rdg2).Value = deb_to1
                                DataGridView2.Item(8, rdg2).Value = cre_to1
                                DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                            ElseIf RadioButton3.Checked Then
                                DataGridView2.Rows.Add()
                                rdg2 += 1
                                DataGridView2.Item(0, rdg2).Value = r1_n1
                                DataGridView2.Item(1, rdg2).Value = data_row3.Item("taa15")
                                DataGridView2.Item(2, rdg2).Value = data_row3.Item("taa16")
                                DataGridView2.Item(3, rdg2).Value = 0
                                DataGridView2.Item(4, rdg2).Value = 0
                                DataGridView2.Item(5, rdg2).Value = deb_to
                                DataGridView2.Item(6, rdg2).Value = cre_to
                                DataGridView2.Item(7, rdg2).Value = deb_to1
                                DataGridView2.Item(8, rdg2).Value = cre_to1
                                DataGridView2.Item(9, rdg2).Value = data_row4.Item("taa13")
                            End If
                            ' The remembered group changes only when a new group has been handled
                            ' here, which is what keeps each group to a single query.
                            r1_n2 = r1_n1
                        End If
                    End If
                    '---------------------------------------------
                    Sppr(k3, kk3)
                    ProgressBar1.Value = ppr
                    Application.DoEvents()
                Next k3
                ' Sorting by Column35 after all rows are written reorders the summary without
                ' changing the per-group figures.
                DataGridView2.Sort(Column35, ListSortDirection.Ascending)
                '----------------------------
                If RadioButton6.Checked = True Then
                    lap_datagridveiw2()
                    mgm1 = 0 : mgm2 = 0 : mgm3 = 0 : mgm4 = 0 : mgm5 = 0 : mgm6 = 0
                    For k = 0 To cr12
                        mgm1 += Val(DataGridView2.Rows(k).Cells("Column4").Value.ToString) : mgm2 += Val(DataGridView2.Rows(k).Cells("Column5").Value.ToString)
                        mgm3 += Val(DataGridView2.Rows(k).Cells("Column31").Value.ToString) : mgm4 += Val(DataGridView2.Rows(k).Cells("Column32").Value.ToString)
                        mgm5 += Val(DataGridView2.Rows(k).Cells("Column33").Value.ToString) : mgm6 += Val(DataGridView2.Rows(k).Cells("Column34").Value.ToString)
                    Next
                    ' The six raw sums are shown as computed; only the net figures below are
                    ' rounded with countn.
                    Label11.Text = mgm1 : Label13.Text = mgm2 : Label31.Text = mgm3 : Label33.Text = mgm4 : Label39.Text = mgm5 : Label41.Text = mgm6
                    ' Here a negative difference puts the net in the first label of each pair
                    ' (Label14, Label34, Label42) and a positive one in the second (Label12,
                    ' Label32, Label40). This is the reverse of the label order used in the
                    ' DataGridView1 totals.
                    If CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) < 0 Then
                        mgm33 = CDbl(mgm2.ToString(countn)) - CDbl(mgm1.ToString(countn))
                        mgm33 = CDbl(mgm33.ToString(countn))
                        Label14.Text = mgm33 : Label12.Text = 0
                    ElseIf CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) > 0 Then
                        Label14.Text = 0
                        mgm33 = CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn))
                        mgm33 = mgm33.ToString(countn)
                        Label12.Text = mgm33
                    Else
                        Label14.Text = 0 : Label12.Text = 0
                    End If
                    If CDbl(mgm3.ToString(countn)) - CDbl(mgm4.ToString(countn)) < 0 Then
                        mgm33 = CDbl(mgm4.ToString(countn)) - CDbl(mgm3.ToString(countn))
                        mgm33 = CDbl(mgm33.ToString(countn))
                        Label34.Text = mgm33 : Label32.Text = 0
                    ElseIf CDbl(mgm3.ToString(countn)) - CDbl(mgm4.ToString(countn)) > 0 Then
                        Label34.Text = 0
                        mgm33 = CDbl(mgm3.ToString(countn)) - CDbl(mgm4.ToString(countn))
                        mgm33 = mgm33.ToString(countn)
                        Label32.Text = mgm33
                    Else
                        Label34.Text = 0 : Label32.Text = 0
                    End If
                    If CDbl(mgm5.ToString(countn)) - CDbl(mgm6.ToString(countn)) < 0 Then
                        mgm33 = CDbl(mgm6.ToString(countn)) - CDbl(mgm5.ToString(countn))
                        mgm33 = CDbl(mgm33.ToString(countn))
                        Label42.Text = mgm33 : Label40.Text = 0
                    ElseIf CDbl(mgm5.ToString(countn)) - CDbl(mgm6.ToString(countn)) > 0 Then
                        Label42.Text = 0
                        mgm33 = CDbl(mgm5.ToString(countn)) - CDbl(mgm6.ToString(countn))
                        mgm33 = mgm33.ToString(countn)
                        Label40.Text = mgm33
                    Else
                        Label42.Text = 0 : Label40.Text = 0
                    End If
                    '-------------------------------------------------
                    Label19.Text = Val(Label11.Text) + Val(Label14.Text) : Label20.Text = Val(Label13.Text) + Val(Label12.Text)
                    Label35.Text = Val(Label31.Text) + Val(Label34.Text) : Label36.Text = Val(Label33.Text) + Val(Label32.Text)
                    Label43.Text = Val(Label39.Text) + Val(Label42.Text) : Label44.Text = Val(Label41.Text) + Val(Label40.Text)
                    '----------------------------
                ElseIf RadioButton7.Checked = True Then
                    lap_datagridveiw2()
                    mgm1 = 0 : mgm2 = 0
                    For k = 0 To cr12
                        mgm1 += Val(DataGridView2.Rows(k).Cells("Column33").Value.ToString)
                        mgm2 += Val(DataGridView2.Rows(k).Cells("Column34").Value.ToString)
                    Next
                    Label25.Text = CDbl(mgm1.ToString(countn)) : Label21.Text = CDbl(mgm2.ToString(countn))
                    If CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) > 0 Then
                        mgm33 = CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn))
                        mgm33 = CDbl(mgm33.ToString(countn))
                        Label23.Text = mgm33 : Label27.Text = 0
                    ElseIf CDbl(mgm1.ToString(countn)) - CDbl(mgm2.ToString(countn)) < 0 Then
                        Label23.Text = 0
                        mgm33 = CDbl(mgm2.ToString(countn)) - CDbl(mgm1.ToString(countn))
                        mgm33 = mgm33.ToString(countn)
                        Label27.Text = mgm33
                    Else
                        Label27.Text = 0 : Label23.Text = 0
                    End If
                    '-------------------------------------------------
                    Label10.Text = Val(Label27.Text) + Val(Label25.Text)
                    Label7.Text = Val(Label23.Text) + Val(Label21.Text)
                    '----------------------------
                End If
            End If
            ' Only the grid matching the chosen view is shown and brought to the front; the other
            ' is hidden, though both were cleared at the start.
            If RadioButton4.Checked = True Then
                DataGridView1.Visible = True : DataGridView1.BringToFront()
                DataGridView2.Visible = False
            ElseIf RadioButton5.Checked = True Then
                DataGridView2.Visible = True : DataGridView2.BringToFront()
                DataGridView1.Visible = False
            End If
            '-----------------------------------------------
            If CheckBox3.Checked = False Then
                Column8.Visible = False : Column15.Visible = False : Column3.Visible = False
            Else
                Column8.Visible = True : Column15.Visible = True : Column3.Visible = True
            End If
            ' Colouring and row numbering run on both grids whichever view is active, so an empty
            ' grid is still processed.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            '----------------------------
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
            '----------------------------
        Catch ex As Exception
            ' The message prefixes the error with acc_name1, the acom of the ledger being read
            ' when the failure happened.
            MsgBox(acc_name1 & " " & ex.Message, 0 + 48, "DorroRio - A3185")
        Finally
            ' Resetting the bars to 0 here means a run that fails or exits early never leaves
            ' stale progress on screen.
            Cursor = Cursors.Default : ProgressBar1.Value = 0 : ProgressBar2.Value = 0
        End Try
    End Sub

End Class
