' Builds a trial-balance style report from the chart of accounts in treetable when Process1 exits,
' either for the whole chart or only for the subtree of the account code typed in TextBox1. For
' each account that is computed, it can build a carried balance from bond1 opening rows plus
' earlier movements (when CheckBox2 is checked). It also sums the movements between the two picked
' dates, nets each pair onto one side and writes a row to the staging table bshow1 through
' insert_record11; parent accounts get zero rows. A second stage reads bshow1 back, filtered by
' the level dgv1_llv, totals each parent over every row whose fraction starts with its own, fills
' DataGridView1, removes blank rows and writes balanced grand totals to the labels. Much state is
' shared through form-level fields (strtdate, enddate, the adapters and data sets, aend2, last_a,
' cr11), and the Finally block resets the cursor, the progress bar and aend2 on every exit.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Form153
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole report in one pass. Any exception not handled inside lands in the outer
    ''' Catch, and every exit path, including each Exit Sub, runs the Finally block.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try


            ' dd is the trimmed account-code filter; an empty value means the whole chart is
            ' reported.
            dd = TextBox1.Text.Trim
            Dim aa As String
            Dim pd3 As Decimal
            Dim pd1 As Decimal
            Dim debt5 As Decimal
            Dim credit5 As Decimal
            Dim dt14 As String
            Dim dt15 As String
            ' fraction stays empty unless the filter account is found, in which case it holds that
            ' account's fraction and is used as a LIKE prefix.
            Dim fraction As String = ""


            ' The date bounds depend on bas84. For 10, 1, 12 and 2 the picker values are formatted
            ' as yyyy/MM/dd; start1 records whether the start differs from ffdate, and in that
            ' case strtdate1 holds the day before. Any bas84 value other than these and 6 or 0
            ' leaves strtdate and enddate as they were set earlier.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                If ffdate <> strtdate Then
                    start1 = 1
                    strtdate1 = Format(DateTimePicker1.Value.AddDays(-1), "yyyy/MM/dd")
                Else
                    start1 = 0
                End If
                enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                ' For 6 and 0 the displayed picker text is used. When its third character is a
                ' slash, it is read as two-digit day, two-digit month and four-digit year, so text
                ' shaped ab/cd/efgh becomes efgh/cd/ab. Only the start text is tested, so the end
                ' text is assumed to share its layout.
                strtdate = DateTimePicker1.Text.ToString
                enddate = DateTimePicker2.Text.ToString
                If strtdate.Substring(2, 1).ToString = "/" Then


                    Dim strtdate_1 As String = strtdate.Substring(0, 2).ToString
                    Dim strtdate_2 As String = strtdate.Substring(3, 2).ToString
                    Dim strtdate_3 As String = strtdate.Substring(6, 4).ToString
                    strtdate = strtdate_3 & "/" & strtdate_2 & "/" & strtdate_1

                    strtdate_1 = enddate.Substring(0, 2).ToString
                    strtdate_2 = enddate.Substring(3, 2).ToString
                    strtdate_3 = enddate.Substring(6, 4).ToString
                    enddate = strtdate_3 & "/" & strtdate_2 & "/" & strtdate_1
                End If

            End If

            ' DoEvents lets the wait cursor appear before the long queries hold the UI thread.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            rer_d2 = -1
            ' bshow1 is the staging table that insert_record11 fills below and the display stage
            ' reads back, so it is cleared through delet_tt100 before refilling.
            delet_tt100("bshow1")

            jardd()
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
            ' With no filter, every account is taken in fraction order. With a filter, the account
            ' is looked up by acom, and the fraction of the last matching row (index kk2) becomes
            ' a LIKE prefix, so the account and every account whose fraction starts with it are
            ' taken. An unknown code ends the run with nothing shown, and Finally still restores
            ' the cursor.
            If dd = "" Then
                strSQL1 = "select * from treetable order by fraction "
            Else
                strSQL2 = "select * from treetable where acom = @acom "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", dd)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    fraction = data_row2.Item("fraction")
                    strSQL1 = "select * from treetable where fraction like @fraction + '%' order by fraction "
                Else
                    Exit Sub
                End If


            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            If dd <> "" Then data_adapter1.SelectCommand.Parameters.AddWithValue("@fraction", fraction)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' Ordering by fraction puts a prefix ahead of every longer fraction that starts with
            ' it. ifor and tnam keep the current index and code so the error messages can name the
            ' account.
            For io = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(io)
                ifor = io
                tnam = data_row1.Item("acom")

                ' cchek 0 or 1 marks an account whose balances are computed and stored as kind 2.
                ' Any other value is stored as kind 1 with zero amounts (the Else near the bottom)
                ' and is totalled later from the rows beneath it.
                If data_row1.Item("cchek") = "0" Or data_row1.Item("cchek") = "1" Then
                    aa = data_row1.Item("acom")
                    ' The account code passes through Modify_table three times. The result is
                    ' concatenated into the SQL as a table name, which a SqlClient parameter
                    ' cannot supply.
                    aa = Modify_table(aa)
                    aa = Modify_table(aa)
                    aa = Modify_table(aa)
                    Dim sname1 As String = data_row1.Item("aname")
                    Try
                        ' With CheckBox2 checked, the carried balance at strtdate is built. Every
                        ' bond1 row for the account with bnumber 0 and the fixed bkind literal is
                        ' summed, then every entry dated before strtdate of any other kind is
                        ' added, and the total is netted onto one side. Example: opening debit
                        ' 500, earlier debit 200 and earlier credit 400 give pd3 = 700 - 400 =
                        ' 300, so debt5 = 300 and credit5 = 0.
                        If CheckBox2.Checked = True Then
                            debt5 = 0
                            credit5 = 0
                            'بداية حساب تراكمي لتحويل رصيد المدة إلى تراكمي
                            strSQL3 = "select * from bond1 where bkind = 'افتتاحي' and bnumber = 0 and acount = @acount"
                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", CStr(data_row1.Item("acom")))
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1

                            If kk3 >= 0 Then

                                For mm = 0 To kk3

                                    data_row3 = data_set3.Tables(0).Rows(mm)

                                    debt5 += Val(data_row3.Item("debt"))
                                    credit5 += Val(data_row3.Item("credit"))


                                Next

                            End If
                            Dim debt_1 As Decimal = 0
                            Dim credit_1 As Decimal = 0

                            ' Entries of the bkind literal are excluded here, so opening amounts
                            ' come only from the bond1 query above.
                            strSQL3 = "select * from " & aa & " WHERE dedate < @strtdate and bkind <> 'افتتاحي' order by orderz"
                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate & "")
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1
                            debt_1 = 0
                            credit_1 = 0
                            For ryt = 0 To kk3
                                data_row3 = data_set3.Tables(0).Rows(ryt)
                                ' dt14 and dt15 keep the kind and number of the entry being read
                                ' so the Catch below can report them.
                                dt14 = data_row3.Item("bkind")
                                dt15 = data_row3.Item("bnumber")

                                debt_1 += data_row3.Item("debt")
                                credit_1 += data_row3.Item("credit")


                            Next
77777:
                            debt5 += debt_1
                            credit5 += credit_1
                            pd3 = debt5 - credit5

                            If pd3 > 0 Then
                                debt5 = (Math.Abs(pd3))
                                credit5 = 0
                            ElseIf pd3 < 0 Then
                                debt5 = 0
                                credit5 = (Math.Abs(pd3))
                            ElseIf pd3 = 0 Then
                                debt5 = 0
                                credit5 = 0
                            End If

                        End If
                    Catch ex As Exception


                        ' A failure while building the carried balance is reported and not
                        ' rethrown. The account then continues to the period query with whatever
                        ' debt5 and credit5 held at that moment.
                        MsgBox(ex.Message & " Acc " & ifor & " " & tnam & " " & dt14 & " " & dt15, vbExclamation, "DorroRio - A5598")
                    End Try

6565:
                    ' Period movements are the entries dated from strtdate to enddate inclusive,
                    ' again excluding the bkind literal.
                    strSQL3 = "select * from " & aa & " WHERE dedate >= @strtdate and dedate <= @enddate and bkind <> 'افتتاحي' order by orderz"

                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate & "")
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate & "")
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    Dim debt_2 As Decimal = 0
                    Dim credit_2 As Decimal = 0

                    For i1111 = 0 To kk3

                        data_row3 = data_set3.Tables(0).Rows(i1111)


                        debt_2 += Val(data_row3.Item("debt"))
                        credit_2 += Val(data_row3.Item("credit"))


                    Next
                    ' The closing balance is carried plus period, netted. Example: carried debit
                    ' 300 with period debit 100 and credit 450 gives pd1 = 400 - 450 = -50, so the
                    ' row gets debt4 = 0 and credit4 = 50.
                    Dim debt3 As Decimal = debt5 + debt_2
                    Dim credit3 As Decimal = credit5 + credit_2

                    pd1 = debt3 - credit3
                    ' A zero closing balance with CheckBox1 unchecked inserts nothing, so the
                    ' account drops out of the report. Otherwise the three branches differ only in
                    ' which side takes the closing amount.
                    If pd1 = 0 And CheckBox1.Checked = False Then
                    ElseIf pd1 > 0 Then
                        Dim debt4 As Decimal = (Math.Abs(pd1))
                        Dim credit4 As Decimal = 0
                        ' Formatting with the countn pattern and parsing back rounds each amount
                        ' to the display precision before it is stored.
                        debt5 = CDbl(Format(debt5, countn))
                        credit5 = CDbl(Format(credit5, countn))
                        debt_2 = CDbl(Format(debt_2, countn))
                        credit_2 = CDbl(Format(credit_2, countn))
                        debt4 = CDbl(Format(debt4, countn))
                        credit4 = CDbl(Format(credit4, countn))
                        ' Kind "2" marks a computed account. The display stage tests it in
                        ' bshow11, copies these rows unchanged, and passes bshow12 (the code given
                        ' last here) to chhhhk.
                        insert_record11("bshow1", data_row1.Item("anumber"), data_row1.Item("aname"), debt5, credit5, debt_2, credit_2, debt4, credit4, data_row1.Item("fraction"), data_row1.Item("flength"), "2", data_row1.Item("acom"))

                    ElseIf pd1 < 0 Then

                        Dim debt4 As Decimal = 0
                        Dim credit4 As Decimal = (Math.Abs(pd1))
                        debt5 = CDbl(Format(debt5, countn))
                        credit5 = CDbl(Format(credit5, countn))
                        debt_2 = CDbl(Format(debt_2, countn))
                        credit_2 = CDbl(Format(credit_2, countn))
                        debt4 = CDbl(Format(debt4, countn))
                        credit4 = CDbl(Format(credit4, countn))
                        insert_record11("bshow1", data_row1.Item("anumber"), data_row1.Item("aname"), debt5, credit5, debt_2, credit_2, debt4, credit4, data_row1.Item("fraction"), data_row1.Item("flength"), "2", data_row1.Item("acom"))

                    ElseIf pd1 = 0 Then
                        Dim debt4 As Decimal = 0
                        Dim credit4 As Decimal = 0
                        debt5 = CDbl(Format(debt5, countn))
                        credit5 = CDbl(Format(credit5, countn))
                        debt_2 = CDbl(Format(debt_2, countn))
                        credit_2 = CDbl(Format(credit_2, countn))
                        debt4 = CDbl(Format(debt4, countn))
                        credit4 = CDbl(Format(credit4, countn))
                        insert_record11("bshow1", data_row1.Item("anumber"), data_row1.Item("aname"), debt5, credit5, debt_2, credit_2, debt4, credit4, data_row1.Item("fraction"), data_row1.Item("flength"), "2", data_row1.Item("acom"))
                    End If

66:
                    ' aend must be 1 to 4 for every computed account. Any other value, or one that
                    ' cannot be read, stops the whole run with a notice naming the account, and
                    ' bshow1 keeps the rows inserted so far.
                    Try
                        aend1 = data_row1.Item("aend")

                        If aend1 = 1 Or aend1 = 2 Or aend1 = 3 Or aend1 = 4 Then

                        Else
                            MsgBox(" يجب اعادة تحديد حساب ختامي للحساب " & data_row1.Item("acom"), vbInformation + vbMsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                    Catch ex As Exception
                        MsgBox(" يجب اعادة تحديد حساب ختامي للحساب " & data_row1.Item("acom"), vbInformation + vbMsgBoxRight, "تنبيه")
                        Exit Sub
                    End Try


                    ' This branch fires at most once per run: for the first computed account that
                    ' has aend1 = 2, while last_a is set, aend2 is 0 and no filter is typed. It
                    ' recomputes carried, period and closing balances for the account last_a in
                    ' the same way, then stores that account's fraction and flength in ferr1 and
                    ' ferr2. Setting aend2 = 1 afterwards blocks a repeat until Finally resets it.
                    If last_a <> Nothing Then
                        If aend1 = 2 And aend2 = 0 And TextBox1.Text.Trim = "" Then



                            ' The table name here comes from last_a, not from the current account.
                            aa = Modify_table(last_a)
                            aa = Modify_table(aa)
                            aa = Modify_table(aa)


                            If CheckBox2.Checked = True Then


                                debt5 = 0
                                credit5 = 0

                                strSQL3 = "select * from bond1 where bkind = 'افتتاحي' and bnumber = 0 and acount = @acount"
                                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", last_a)
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                kk3 = data_set3.Tables(0).Rows.Count - 1

                                ' Unlike the main loop, only the last matching bond1 row is taken
                                ' here; the rows are not summed.
                                If kk3 >= 0 Then
                                    data_row3 = data_set3.Tables(0).Rows(kk3)

                                    debt5 = data_row3.Item("debt")
                                    credit5 = data_row3.Item("credit")

                                End If


                                Dim debt_1 As Decimal = 0
                                Dim credit_1 As Decimal = 0

                                strSQL3 = "select * from " & aa & " WHERE dedate < @strtdate and bkind <> 'افتتاحي' order by orderz"
                                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                                data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate & "")
                                data_set3 = New DataSet
                                data_adapter3.Fill(data_set3)
                                kk3 = data_set3.Tables(0).Rows.Count - 1
                                debt_1 = 0
                                credit_1 = 0
                                For ryt = 0 To kk3
                                    data_row3 = data_set3.Tables(0).Rows(ryt)

                                    debt_1 += data_row3.Item("debt")
                                    credit_1 += data_row3.Item("credit")

                                Next

                                debt5 += debt_1
                                credit5 += credit_1
                                pd3 = debt5 - credit5

                                If pd3 > 0 Then
                                    debt5 = (Math.Abs(pd3))
                                    credit5 = 0
                                ElseIf pd3 < 0 Then
                                    debt5 = 0
                                    credit5 = (Math.Abs(pd3))
                                ElseIf pd3 = 0 Then
                                    debt5 = 0
                                    credit5 = 0
                                End If
                            End If

                            strSQL3 = "select * from " & aa & " WHERE dedate >= @strtdate and dedate <= @enddate and bkind <> 'افتتاحي' order by orderz"

                            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate & "")
                            data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", enddate & "")
                            data_set3 = New DataSet
                            data_adapter3.Fill(data_set3)
                            kk3 = data_set3.Tables(0).Rows.Count - 1

                            debt_2 = 0
                            credit_2 = 0

                            For i1111 = 0 To kk3

                                data_row3 = data_set3.Tables(0).Rows(i1111)


                                debt_2 += data_row3.Item("debt")
                                credit_2 += data_row3.Item("credit")


                            Next



                            debt3 = debt5 + debt_2
                            credit3 = credit5 + credit_2

                            pd1 = debt3 - credit3
                            Dim debt4 As Decimal
                            Dim credit4 As Decimal
                            If pd1 = 0 And CheckBox1.Checked = False Then
                                ' A zero balance with CheckBox1 unchecked skips the rounding and
                                ' the treetable lookup below.
                                GoTo w23
                            ElseIf pd1 > 0 Then
                                debt4 = (Math.Abs(pd1))
                                credit4 = 0
                            ElseIf pd1 < 0 Then
                                debt4 = 0
                                credit4 = (Math.Abs(pd1))
                            ElseIf pd1 = 0 Then
                                debt4 = 0
                                credit4 = 0
                            End If
                            debt5 = CDbl(Format(debt5, countn))
                            credit5 = CDbl(Format(credit5, countn))
                            debt_2 = CDbl(Format(debt_2, countn))
                            credit_2 = CDbl(Format(credit_2, countn))
                            debt4 = CDbl(Format(debt4, countn))
                            credit4 = CDbl(Format(credit4, countn))

                            ' If last_a has no treetable row, the run stops with a notice.
                            strSQL8 = "select * from treetable where acom = @acom "
                            data_adapter8 = New SqlClient.SqlDataAdapter(strSQL8, CSUD)
                            data_adapter8.SelectCommand.Parameters.AddWithValue("@acom", last_a)
                            data_set8 = New DataSet
                            data_adapter8.Fill(data_set8)
                            kk8 = data_set8.Tables(0).Rows.Count - 1
                            If kk8 >= 0 Then
                                data_row8 = data_set8.Tables(0).Rows(kk8)
                                ferr1 = data_row8.Item("fraction")
                                ferr2 = data_row8.Item("flength")
                            ElseIf kk8 < 0 Then
                                MsgBox("الرجاء التحقق من ربط بطاقات المواد بحساب بضاعة أخر مدة", vbInformation + vbMsgBoxRight, "تنبيه")
                                Exit Sub
                            End If
                        Else
                            ' When last_a is set but the conditions fail, the jump to w2 also
                            ' skips aend2 = 1, so a later account can still trigger the branch.
                            GoTo w2
                        End If

w23:
                    End If

18:
                    ' Reached for each computed account while last_a is not set, and after the
                    ' branch above has run.
                    aend2 = 1

                Else
                    ' Parent rows are stored as kind "1" with all six amounts zero; their totals
                    ' are built from bshow1 in the display stage.
                    insert_record11("bshow1", data_row1.Item("anumber"), data_row1.Item("aname"), 0, 0, 0, 0, 0, 0, data_row1.Item("fraction"), data_row1.Item("flength"), "1", data_row1.Item("acom"))
                End If
w2:
                ' Sppr receives the current and last index, and the bar is then set from ppr.
                Sppr(io, kk1)
                Me.ProgressBar1.Value = ppr
            Next

            ' A dgv1_llv of 0 reads every row; otherwise only rows whose bshow10 is at most
            ' dgv1_llv are read, and the bound is passed as a string parameter.
            If dgv1_llv = 0 Then
                strSQL4 = "select * from bshow1 order by bshow9"
            Else
                strSQL4 = "select * from bshow1 where bshow10 <= @dgv1_llv order by bshow9"
            End If
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            If dgv1_llv <> 0 Then data_adapter4.SelectCommand.Parameters.AddWithValue("@dgv1_llv", CStr(dgv1_llv))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            Dim S1 As Decimal = 0
            Dim S2 As Decimal = 0
            Dim S3 As Decimal = 0
            Dim S4 As Decimal = 0
            Dim S5 As Decimal = 0
            Dim S6 As Decimal = 0

            ' One grid row is added per bshow1 row, so grid index io always matches data row io.
            If kk4 >= 0 Then DataGridView1.Rows.Add(kk4 + 1)
            For io = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(io)

                Dim anum As String = data_row4.Item("bshow1")
                Dim aname As String = data_row4.Item("bshow2")

                ' A parent's six amounts are summed over every bshow1 row whose bshow9 starts with
                ' its own. That set includes the parent itself and descendants at every depth,
                ' even levels hidden by dgv1_llv. Parents contribute zeros, so nothing is counted
                ' twice.
                If data_row4.Item("bshow11") = "1" Then
                    strSQL1 = "select * from bshow1 where bshow9 like @bshow9 + '%' order by bshow9 "
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@bshow9", data_row4.Item("bshow9") & "")
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    Dim S11 As Decimal = 0
                    Dim S22 As Decimal = 0
                    Dim S33 As Decimal = 0
                    Dim S44 As Decimal = 0
                    Dim S55 As Decimal = 0
                    Dim S66 As Decimal = 0
                    For io11 = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(io11)
                        S11 += data_row1.Item("bshow3")
                        S22 += data_row1.Item("bshow4")
                        S33 += data_row1.Item("bshow5")
                        S44 += data_row1.Item("bshow6")
                        S55 += data_row1.Item("bshow7")
                        S66 += data_row1.Item("bshow8")
                    Next

                    ' With CheckBox2 checked, the summed carried amounts are netted onto one side,
                    ' as each computed account stored its own.
                    If CheckBox2.Checked = True Then


                        pd1 = S11 - S22
                        If pd1 > 0 Then
                            S11 = (Math.Abs(pd1))
                            S22 = 0
                        ElseIf pd1 < 0 Then
                            S11 = 0
                            S22 = (Math.Abs(pd1))
                        ElseIf pd1 = 0 Then
                            S11 = 0
                            S22 = 0
                        End If

                    End If

                    ' The closing amounts are recomputed from carried plus period, not summed from
                    ' the children, and are then netted. Example: S11 = 300, S22 = 0, S33 = 100
                    ' and S44 = 450 give pd1 = 400 - 450 = -50, so S55 = 0 and S66 = 50.
                    S55 = S11 + S33
                    S66 = S22 + S44
                    pd1 = S55 - S66
                    ' A zero parent with CheckBox1 unchecked gets blank cells, which the cleanup
                    ' loop below removes.
                    If pd1 = 0 And CheckBox1.Checked = False Then
                        DataGridView1.Item(0, io).Value = ""
                        DataGridView1.Item(1, io).Value = ""
                        DataGridView1.Item(2, io).Value = ""
                        DataGridView1.Item(3, io).Value = ""
                        DataGridView1.Item(4, io).Value = ""
                        DataGridView1.Item(5, io).Value = ""
                        DataGridView1.Item(6, io).Value = ""
                        DataGridView1.Item(7, io).Value = ""
                        DataGridView1.Item(8, io).Value = ""
                        DataGridView1.Item(9, io).Value = ""
                    Else

                        If pd1 > 0 Then

                            S55 = (Math.Abs(pd1))
                            S66 = 0
                        ElseIf pd1 < 0 Then

                            S55 = 0
                            S66 = (Math.Abs(pd1))
                        ElseIf pd1 = 0 Then

                            S55 = 0
                            S66 = 0
                        End If

                        ' With CheckBox3 checked, parent cells are never filled, so the cleanup
                        ' loop removes every parent row and only computed accounts remain.
                        If CheckBox3.Checked = False Then
                            DataGridView1.Item(0, io).Value = anum
                            DataGridView1.Item(1, io).Value = aname
                            DataGridView1.Item(2, io).Value = S11
                            DataGridView1.Item(3, io).Value = S22
                            DataGridView1.Item(4, io).Value = S33
                            DataGridView1.Item(5, io).Value = S44
                            DataGridView1.Item(6, io).Value = S55
                            DataGridView1.Item(7, io).Value = S66
                            DataGridView1.Item(8, io).Value = "رئيسي"
                            DataGridView1.Item(9, io).Value = data_row4.Item("bshow10")
                            ' Column 10 flags the rows the grand totals may add; a parent is
                            ' flagged only when its level equals dgv1_llv.
                            If data_row4.Item("bshow10") = dgv1_llv Then
                                DataGridView1.Item(10, io).Value = "1"
                            Else
                                DataGridView1.Item(10, io).Value = "0"
                            End If
                            ' The row colour follows the level in bshow10: levels 1 to 4 each have
                            ' their own colour and deeper levels share Indigo.
                            If data_row4.Item("bshow10") = "1" Then
                                DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.Red
                            ElseIf data_row4.Item("bshow10") = "2" Then
                                DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.Green
                            ElseIf data_row4.Item("bshow10") = "3" Then
                                DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.DarkRed
                            ElseIf data_row4.Item("bshow10") = "4" Then
                                DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.Firebrick
                            Else
                                DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.Indigo
                            End If
                        End If

                    End If

                ElseIf data_row4.Item("bshow11") = "2" Then

                    ' Computed rows are copied as stored and are always flagged "1" in column 10.
                    DataGridView1.Item(0, io).Value = data_row4.Item("bshow1")
                    DataGridView1.Item(1, io).Value = data_row4.Item("bshow2")
                    DataGridView1.Item(2, io).Value = data_row4.Item("bshow3")
                    DataGridView1.Item(3, io).Value = data_row4.Item("bshow4")
                    DataGridView1.Item(4, io).Value = data_row4.Item("bshow5")
                    DataGridView1.Item(5, io).Value = data_row4.Item("bshow6")
                    DataGridView1.Item(6, io).Value = data_row4.Item("bshow7")
                    DataGridView1.Item(7, io).Value = data_row4.Item("bshow8")
                    DataGridView1.Item(8, io).Value = "فرعي"
                    DataGridView1.Item(9, io).Value = data_row4.Item("bshow10")
                    DataGridView1.Item(10, io).Value = "1"

                    ' With CheckBox4 checked, each computed row is passed by its stored code to
                    ' chhhhk. The return value goes to column 11 and txtx1 to column 12, while
                    ' Label43 names the account being checked.
                    If CheckBox4.Checked = True Then

                        Label43.Text = "مطابقة حساب  " & data_row4.Item("bshow12")
                        Application.DoEvents()
                        DataGridView1.Item(11, io).Value = chhhhk(data_row4.Item("bshow12"))
                        DataGridView1.Item(12, io).Value = txtx1

                    End If
                    Label43.Text = ""

                    DataGridView1.Rows(io).DefaultCellStyle.ForeColor = Color.Navy

                    S1 += data_row4.Item("bshow3")
                    S2 += data_row4.Item("bshow4")
                    S3 += data_row4.Item("bshow5")
                    S4 += data_row4.Item("bshow6")
                    S5 += data_row4.Item("bshow7")
                    S6 += data_row4.Item("bshow8")
                End If

77:
                Sppr(io, kk4)
                Me.ProgressBar1.Value = ppr
                Application.DoEvents()
            Next

            ' CheckBox2 decides whether the carried-balance columns and their total labels are
            ' visible.
            If Me.CheckBox2.Checked = True Then
                Me.Column12.Visible = True
                Me.Column13.Visible = True
                Label37.Visible = True
                Label38.Visible = True
                Label34.Visible = True
                Label33.Visible = True
                Label23.Visible = True
                Label21.Visible = True
                Label35.Visible = True
                Label36.Visible = True
                Label31.Visible = True
                Label32.Visible = True
                Label13.Visible = True
            Else
                Me.Column12.Visible = False
                Me.Column13.Visible = False
                Label37.Visible = False
                Label38.Visible = False
                Label34.Visible = False
                Label33.Visible = False
                Label23.Visible = False
                Label21.Visible = False
                Label35.Visible = False
                Label36.Visible = False
                Label31.Visible = False
                Label32.Visible = False
                Label13.Visible = False
            End If


            Try
                Dim rr1 As Integer = 0
88:
                Dim na As String
                ' Removes every row whose first cell is empty or blank, and each removal jumps
                ' back to label 88 to restart the scan from row 0. The loop has no row-count
                ' bound; it ends when reading past the last row raises an exception, which the
                ' empty Catch absorbs.
                For i = 0 To 1000000000
                    na = DataGridView1.Item(0, i).Value
                    Dim na1 As String = DataGridView1.Item(1, i).Value
                    If na = Nothing Then
                        DataGridView1.Rows.RemoveAt(i)
                        rr1 = 1
                        GoTo 88
                    End If
                    If na.Trim = "" Then
                        DataGridView1.Rows.RemoveAt(i)
                        rr1 = 1
                        GoTo 88
                    Else
                        rr1 = 0
                    End If
                Next
            Catch ex As Exception

            End Try
            ' cr11 is used below as the last grid row index; it is not assigned in this method.
            lap_datagridveiw1()

            S1 = 0
            S2 = 0
            S3 = 0
            S4 = 0
            S5 = 0
            S6 = 0
            ' With CheckBox3 unchecked, the rows added depend on the inputs. With no filter and no
            ' level, rows flagged in column 10 are added. With a level, rows whose level column is
            ' "1" are added, and their parent sums already cover everything beneath them. With a
            ' filter, the flagged rows are added. With CheckBox3 checked, every remaining row is
            ' added.
            If CheckBox3.Checked = False Then
                For i78 = 0 To cr11

                    If TextBox1.Text.Trim = "" Then
                        If dgv1_llv = 0 Then
                            If CInt(DataGridView1.Item(10, i78).Value) = 1 Then
                                S1 += DataGridView1.Item(2, i78).Value
                                S2 += DataGridView1.Item(3, i78).Value
                                S3 += DataGridView1.Item(4, i78).Value
                                S4 += DataGridView1.Item(5, i78).Value
                                S5 += DataGridView1.Item(6, i78).Value
                                S6 += DataGridView1.Item(7, i78).Value
                            End If
                        Else
                            If DataGridView1.Item(9, i78).Value = "1" Then
                                S1 += DataGridView1.Item(2, i78).Value
                                S2 += DataGridView1.Item(3, i78).Value
                                S3 += DataGridView1.Item(4, i78).Value
                                S4 += DataGridView1.Item(5, i78).Value
                                S5 += DataGridView1.Item(6, i78).Value
                                S6 += DataGridView1.Item(7, i78).Value
                            End If
                        End If
                    Else
                        If CInt(DataGridView1.Item(10, i78).Value) = 1 Then
                            S1 += DataGridView1.Item(2, i78).Value
                            S2 += DataGridView1.Item(3, i78).Value
                            S3 += DataGridView1.Item(4, i78).Value
                            S4 += DataGridView1.Item(5, i78).Value
                            S5 += DataGridView1.Item(6, i78).Value
                            S6 += DataGridView1.Item(7, i78).Value
                        End If

                    End If
                Next
            Else
                For i78 = 0 To cr11
                    S1 += DataGridView1.Item(2, i78).Value
                    S2 += DataGridView1.Item(3, i78).Value
                    S3 += DataGridView1.Item(4, i78).Value
                    S4 += DataGridView1.Item(5, i78).Value
                    S5 += DataGridView1.Item(6, i78).Value
                    S6 += DataGridView1.Item(7, i78).Value
                Next
            End If
            ' Each pair of totals is balanced: the difference goes to the smaller side, so both
            ' final labels equal the larger total. Example: S1 = 800 and S2 = 500 give Label23 = 0
            ' and Label21 = 300, so Label35 and Label36 both read 800.
            Label34.Text = S1
            Label33.Text = S2
            pd1 = S1 - S2
            If pd1 > 0 Then
                Label23.Text = 0
                Label21.Text = (Math.Abs(pd1))
            ElseIf pd1 < 0 Then
                Label23.Text = (Math.Abs(pd1))
                Label21.Text = 0
            ElseIf pd1 = 0 Then
                Label23.Text = 0
                Label21.Text = 0
            End If

            Label35.Text = Val(Label34.Text) + Val(Label23.Text)
            Label36.Text = Val(Label33.Text) + Val(Label21.Text)
            Label30.Text = S3
            Label29.Text = S4
            ' The period totals are balanced the same way into Label27, Label28, Label11 and
            ' Label12.
            pd1 = S3 - S4
            If pd1 > 0 Then
                Label27.Text = 0
                Label28.Text = (Math.Abs(pd1))
            ElseIf pd1 < 0 Then
                Label27.Text = (Math.Abs(pd1))
                Label28.Text = 0
            ElseIf pd1 = 0 Then
                Label27.Text = 0
                Label28.Text = 0
            End If

            Label11.Text = Val(Label30.Text) + Val(Label27.Text)
            Label12.Text = Val(Label29.Text) + Val(Label28.Text)
            Label15.Text = S5
            Label16.Text = S6
            ' The closing totals are balanced the same way into Label22, Label18, Label17 and
            ' Label19.
            pd1 = S5 - S6
            If pd1 > 0 Then
                Label22.Text = 0
                Label18.Text = (Math.Abs(pd1))
            ElseIf pd1 < 0 Then
                Label22.Text = (Math.Abs(pd1))
                Label18.Text = 0
            ElseIf pd1 = 0 Then
                Label22.Text = 0
                Label18.Text = 0
            End If

            Label17.Text = Val(Label22.Text) + Val(Label15.Text)
            Label19.Text = Val(Label16.Text) + Val(Label18.Text)

            ' With CheckBox1 unchecked, the carried and period total labels are blanked, while the
            ' closing totals stay visible.
            If CheckBox1.Checked = False Then
                Label34.Text = ""
                Label23.Text = ""
                Label35.Text = ""
                Label33.Text = ""
                Label21.Text = ""
                Label36.Text = ""
                Label30.Text = ""
                Label27.Text = ""
                Label11.Text = ""
                Label29.Text = ""
                Label28.Text = ""
                Label12.Text = ""
            End If
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            Exit Sub

        Catch ex As Exception


            ' The message names the account index and code being processed when the failure
            ' occurred.
            MsgBox(ex.Message & " Acc " & ifor & " " & tnam, vbExclamation, "DorroRio - A4007")

        Finally

            ' Runs on every exit, including the Exit Sub paths, so the cursor, the progress bar
            ' and the once-per-run guard aend2 are reset each time.
            Me.Cursor = Cursors.Default
            Me.ProgressBar1.Value = 0
            aend2 = 0

        End Try
    End Sub
End Class
