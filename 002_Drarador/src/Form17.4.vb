' Builds one final-account statement for the account level given by aend. It clears the previous
' summary, spreads the treetable accounts of that level into eight amount columns in tfirst, turns
' each tfirst row into a debit or credit line, and then totals them into the form labels and a
' tbalance row. Amounts pass through shared fields (bal, ran2 to ran8, xx1, xx2, xx4), so runs
' depend on order: an aend "3" run leaves xx1 for the aend "2" run, which leaves xx2 for aend "1".
' tfirst is working data that is handed to delet_record at the end of a run.
Imports System.Data.SqlClient

Partial Public Class Form17
    Inherits Form

    ''' <summary>
    ''' aend selects the treetable level and the statement type, from 1 to 4; tname is only passed
    ''' on to new_acounts. Any exception shows a message box and ends the run, so the later steps
    ''' are skipped.
    ''' </summary>
    Public Sub qcom(ByVal aend As String, tname As String)
        Dim aname As String, nnn As String, ddd As Integer

        Try
            ' This runs before any other work, so a later exception leaves no new summary row in
            ' tbalance.
            Call delet_record("tbalance")
            ' tdebt sums the negative first-column amounts and tcred sums the positive ones, so
            ' tdebt is never positive and tdebt + tcred is the net balance.
            Dim tdebt As Decimal = 0,
        tcred As Decimal = 0, tbalance As Decimal = 0

            ' Descending fraction order fixes the order in which the second pass below inserts
            ' tfirst rows.
            strSQL = "select * from treetable where aend = @aend order by fraction desc"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@aend", aend)
            data_adapter.TableMappings.Add("Table", "treetable")
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kk1 is the last row index; with no matching rows it is -1 and both loops do nothing.
            kk1 = data_set.Tables("treetable").Rows.Count - 1
            For i = 0 To kk1
                data_row = data_set.Tables("treetable").Rows(i)
                ' For rows with cchek 2, the account name passes through Modify_table three times,
                ' each call working on the previous result, and goes to delet_record1 before any
                ' balances are built.
                If data_row("cchek") = 2 Then

                    nnn = data_row("acom")
                    nnn = Modify_table(nnn)
                    nnn = Modify_table(nnn)
                    nnn = Modify_table(nnn)
                    Call delet_record1(nnn)
                End If
            Next
            For i = 0 To kk1
                data_row = data_set.Tables("treetable").Rows(i)
                ' seq holds the row's flength and picks which of the eight tfirst amount columns
                ' receives the balance.
                seq = data_row("flength").ToString
                aname = data_row("acom").ToString.Trim
                ' For the account named in A_first1, when strtdate is later than ffdate, an extra
                ' tfirst row labelled "opening goods" plus the start date is inserted first,
                ' carrying price_i153 in the second column.
                If A_first1 = aname Then
                    If strtdate > ffdate Then
                        Call insert_record2("tfirst", "بضاعة أول مدة " & strtdate, 0, price_i153, 0, 0, 0, 0, 0, 0)
                    End If
                End If
                ' The branches below read bal and ran2 to ran8 as they stand after fra returns for
                ' this row, so fra must run before them.
                Call fra(data_row("aprim").ToString.Trim, data_row("acom").ToString.Trim)

                ' Level-1 rows always go into the first column, even with a zero balance; deeper
                ' rows are inserted only when bal is nonzero.
                If seq = 1 Then
                    Call insert_record2("tfirst", aname, bal, 0, 0, 0, 0, 0, 0, 0)
                Else
                    If bal <> 0 Then

                        If bal <> 0 Then

                            ' For seq N from 2 to 8, the balance goes into column N only when the
                            ' matching ranN is 0. For example, seq 3 with ran3 = 0 and bal = 120
                            ' inserts 0, 0, 120, 0, 0, 0, 0, 0. A seq outside 1 to 8 inserts
                            ' nothing.
                            If ran2 = 0 Then
                                If seq = 2 Then
                                    Call insert_record2("tfirst", aname, 0, bal, 0, 0, 0, 0, 0, 0)
                                End If
                            End If

                            If ran3 = 0 Then
                                If seq = 3 Then
                                    Call insert_record2("tfirst", aname, 0, 0, bal, 0, 0, 0, 0, 0)
                                End If
                            End If

                            If ran4 = 0 Then
                                If seq = 4 Then
                                    Call insert_record2("tfirst", aname, 0, 0, 0, bal, 0, 0, 0, 0)
                                End If
                            End If

                            If ran5 = 0 Then
                                If seq = 5 Then
                                    Call insert_record2("tfirst", aname, 0, 0, 0, 0, bal, 0, 0, 0)
                                End If
                            End If

                            If ran6 = 0 Then
                                If seq = 6 Then
                                    Call insert_record2("tfirst", aname, 0, 0, 0, 0, 0, bal, 0, 0)
                                End If
                            End If

                            If ran7 = 0 Then
                                If seq = 7 Then
                                    Call insert_record2("tfirst", aname, 0, 0, 0, 0, 0, 0, bal, 0)
                                End If
                            End If

                            If ran8 = 0 Then
                                If seq = 8 Then
                                    Call insert_record2("tfirst", aname, 0, 0, 0, 0, 0, 0, 0, bal)
                                End If
                            End If

                        End If
                    End If
                End If
            Next i
            Dim dsd As New DataSet, s As String, ssdfg As Decimal
            ' Reads back the working rows just built, using CSQD rather than the CSUD connection
            ' used for treetable.
            s = "select * from tfirst"
            oCmd.Connection.Open()
            Dim da As SqlDataAdapter = New SqlDataAdapter(s, CSQD)
            dsd = New DataSet
            da.Fill(dsd)
            kk = dsd.Tables(0).Rows.Count - 1
            Dim sum1 As String = "", sum2 As String = "", sum3 As String = "",
           sum4 As String = "", sum5 As String = "", sum6 As String = "",
           sum7 As String = "", sum8 As String = ""
            Dim dr As DataRow
            ' Walks the fetched rows from last to first.
            For k = kk To 0 Step -1
                ' The column texts are reset for each row, but ddd and ssdfg are not. A row whose
                ' sum1 is zero therefore keeps the previous row's ddd and ssdfg; for the first
                ' row, both start at 0.
                sum1 = "" : sum2 = "" : sum3 = "" : sum4 = "" : sum5 = "" : sum6 = "" : sum7 = "" : sum8 = ""
                dr = dsd.Tables(0).Rows(k)
                ' A negative sum1 is added to tdebt and gives ddd 0, which sends the row to
                ' tcredit below. A positive sum1 is added to tcred and gives ddd 1, which sends
                ' the row to tdebt.
                If dr("sum1") < 0 Then
                    sum1 = Math.Abs(dr("sum1")).ToString
                    tdebt = tdebt + dr("sum1")
                    ssdfg = CDec(dr("sum1"))
                    trw = CDec(sum1)
                    ' Format with the count pattern, followed by the implicit conversion back to
                    ' Decimal, rounds the value to that pattern. Zero skips Format, so the value
                    ' stays a plain 0 whatever the pattern would produce for zero.
                    If trw <> 0 Then
                        trw = Format(trw, count)
                    Else
                        trw = 0
                    End If


                    If tdebt <> 0 Then
                        tdebt = Format(tdebt, count)
                    Else
                        tdebt = 0
                    End If

                    If ssdfg <> 0 Then
                        ssdfg = Format(ssdfg, count)
                    Else
                        ssdfg = 0
                    End If
                    ddd = 0
                ElseIf dr("sum1") > 0 Then
                    sum1 = Math.Abs(dr("sum1")).ToString
                    tcred = tcred + dr("sum1")
                    ssdfg = CDec(dr("sum1"))
                    trw = CDec(sum1)
                    If trw <> 0 Then
                        trw = Format(trw, count)
                    Else
                        trw = 0
                    End If

                    If tcred <> 0 Then
                        tcred = Format(tcred, count)
                    Else
                        tcred = 0
                    End If

                    If ssdfg <> 0 Then
                        ssdfg = Format(ssdfg, count)
                    Else
                        ssdfg = 0
                    End If

                    ddd = 1
                Else
                    ' A zero sum1 changes neither total and sets no new sign reference.
                    sum1 = dr("sum1").ToString

                End If

20:

                ' sum2 to sum8 are each shown relative to sum1's side (ssdfg). A value on the same
                ' side becomes its absolute value, and one on the opposite side gets a leading
                ' minus. With ssdfg = -50, sum2 = -20 gives "20" and sum2 = 30 gives "-30". If
                ' exactly one of the pair is zero, no inner branch matches and the column stays
                ' empty.
                If Math.Sign(ssdfg) <> Math.Sign(dr("sum2")) Then
                    If Math.Sign(dr("sum2")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum2 = "-" & Math.Abs(dr("sum2")).ToString
                    ElseIf Math.Sign(dr("sum2")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum2 = "-" & Math.Abs(dr("sum2")).ToString
                    End If
                Else
                    sum2 = (Math.Sign(dr("sum2")) * dr("sum2")).ToString
                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum3")) Then
                    If Math.Sign(dr("sum3")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum3 = "-" & Math.Abs(dr("sum3")).ToString
                    ElseIf Math.Sign(dr("sum3")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum3 = "-" & Math.Abs(dr("sum3")).ToString
                    End If
                Else
                    sum3 = (Math.Sign(dr("sum3")) * dr("sum3")).ToString
                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum4")) Then
                    If Math.Sign(dr("sum4")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum4 = "-" & Math.Abs(dr("sum4")).ToString
                    ElseIf Math.Sign(dr("sum4")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum4 = "-" & Math.Abs(dr("sum4")).ToString
                    End If
                Else
                    sum4 = (Math.Sign(dr("sum4")) * dr("sum4")).ToString
                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum5")) Then
                    If Math.Sign(dr("sum5")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum5 = "-" & Math.Abs(dr("sum5")).ToString
                    ElseIf Math.Sign(dr("sum5")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum5 = "-" & Math.Abs(dr("sum5")).ToString
                    End If
                Else
                    sum5 = (Math.Sign(dr("sum5")) * dr("sum5")).ToString
                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum6")) Then
                    If Math.Sign(dr("sum6")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum6 = "-" & Math.Abs(dr("sum6")).ToString
                    ElseIf Math.Sign(dr("sum6")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum6 = "-" & Math.Abs(dr("sum6")).ToString
                    End If
                Else
                    sum6 = (Math.Sign(dr("sum6")) * dr("sum6")).ToString
                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum7")) Then
                    If Math.Sign(dr("sum7")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum7 = "-" & Math.Abs(dr("sum7")).ToString
                    ElseIf Math.Sign(dr("sum7")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum7 = "-" & Math.Abs(dr("sum7")).ToString
                    End If
                Else
                    sum7 = (Math.Sign(dr("sum7")) * dr("sum7")).ToString

                End If

                If Math.Sign(ssdfg) <> Math.Sign(dr("sum8")) Then
                    If Math.Sign(dr("sum8")) = 1 And Math.Sign(ssdfg) = -1 Then
                        sum8 = "-" & Math.Abs(dr("sum8")).ToString
                    ElseIf Math.Sign(dr("sum8")) = -1 And Math.Sign(ssdfg) = 1 Then
                        sum8 = "-" & Math.Abs(dr("sum8")).ToString
                    End If
                Else
                    sum8 = (Math.Sign(dr("sum8")) * dr("sum8")).ToString
                End If

                ' Val turns an empty text into 0, so empty and zero columns both become "0" here;
                ' nonzero ones are rounded to the count pattern.
                If Val(sum1) <> 0 Then
                    sum1 = Format(Val(sum1), count)
                Else
                    sum1 = 0
                End If

                If Val(sum2) <> 0 Then
                    sum2 = Format(Val(sum2), count)
                Else
                    sum2 = 0
                End If

                If Val(sum3) <> 0 Then
                    sum3 = Format(Val(sum3), count)
                Else
                    sum3 = 0
                End If

                If Val(sum4) <> 0 Then
                    sum4 = Format(Val(sum4), count)
                Else
                    sum4 = 0
                End If

                If Val(sum5) <> 0 Then
                    sum5 = Format(Val(sum5), count)
                Else
                    sum5 = 0
                End If

                If Val(sum6) <> 0 Then
                    sum6 = Format(Val(sum6), count)
                Else
                    sum6 = 0
                End If

                If Val(sum7) <> 0 Then
                    sum7 = Format(Val(sum7), count)
                Else
                    sum7 = 0
                End If

                If Val(sum8) <> 0 Then
                    sum8 = Format(Val(sum8), count)
                Else
                    sum8 = 0
                End If

                ' Zero texts, signed or not, are blanked so the inserted line shows empty cells
                ' instead of zeros.
                If sum1 = "0" Or sum1 = "+0" Or sum1 = "-0" Then sum1 = ""
                If sum2 = "0" Or sum2 = "+0" Or sum2 = "-0" Then sum2 = ""
                If sum3 = "0" Or sum3 = "+0" Or sum3 = "-0" Then sum3 = ""
                If sum4 = "0" Or sum4 = "+0" Or sum4 = "-0" Then sum4 = ""
                If sum5 = "0" Or sum5 = "+0" Or sum5 = "-0" Then sum5 = ""
                If sum6 = "0" Or sum6 = "+0" Or sum6 = "-0" Then sum6 = ""
                If sum7 = "0" Or sum7 = "+0" Or sum7 = "-0" Then sum7 = ""
                If sum8 = "0" Then sum8 = ""
                If sum8 = "+0" Then sum8 = ""
                If sum8 = "-0" Then sum8 = ""

                ' aco, taken from the acount column, labels the inserted line.
                Dim aco As String = dr("acount")
                If ddd = 0 Then
                    ' A line whose columns are all blank is skipped unless CheckBox1 is checked.
                    ' sum8 takes part in this test, but the last amount slot is passed as an empty
                    ' text.
                    If Not (CheckBox1.Checked = False And sum1 = "" And sum2 = "" And sum3 = "" And sum4 = "" And sum5 = "" And sum6 = "" And sum7 = "" And sum8 = "") Then
                        Call insert_record("tcredit", aco, sum1, sum2, sum3, sum4, sum5, sum6, sum7, "")
                    End If
                ElseIf ddd = 1 Then
                    If Not (CheckBox1.Checked = False And sum1 = "" And sum2 = "" And sum3 = "" And sum4 = "" And sum5 = "" And sum6 = "" And sum7 = "" And sum8 = "") Then
                        Call insert_record("tdebt", aco, sum1, sum2, sum3, sum4, sum5, sum6, sum7, "")
                    End If
                End If

30:

            Next
            ' new_acounts runs after every line is inserted and before the totals are taken.
            Call new_acounts(tname)

            ' The net tdebt + tcred is kept in a shared field for each level: xx4 for aend "4" and
            ' xx1 for "3". For "2", xx2 also takes in the xx1 left by a "3" run. Example: tdebt =
            ' -300, tcred = 500 and xx1 = 100 give xx2 = 300.
            If aend = "4" Then
                tbalance = tdebt + tcred
                xx4 = tbalance

                If xx4 <> 0 Then
                    xx4 = Format(xx4, count)
                Else
                    xx4 = 0
                End If
            ElseIf aend = "3" Then
                tbalance = tdebt + tcred
                xx1 = tbalance

                If xx1 <> 0 Then
                    xx1 = Format(xx1, count)
                Else
                    xx1 = 0
                End If
            ElseIf aend = "2" Then
                tbalance = tdebt + tcred + xx1

                xx2 = tbalance

                If xx2 <> 0 Then
                    xx2 = Format(xx2, count)
                Else
                    xx2 = 0
                End If

            End If
            ' For the profit-and-loss title, the carried xx1 is moved onto the credit or debit
            ' side by its sign, so Label8 and Label9 show totals that include it. With the example
            ' above, tcred becomes 600, so Label8 shows 600 and Label9 shows 300. xx2 is then
            ' overwritten with the net without applying Format to it.
            If aend = "2" And Label20.Text = "أرباح وخسائر" Then
                tbalance = 0
                If xx1 > 0 Then
                    tcred = tcred + xx1
                    Label8.Text = Math.Abs(tcred)
                    Label9.Text = Math.Abs(tdebt)

                ElseIf xx1 < 0 Then
                    tdebt = tdebt + xx1
                    Label8.Text = Math.Abs(tcred)
                    Label9.Text = Math.Abs(tdebt)

                ElseIf xx1 = 0 Then
                    Label8.Text = Math.Abs(tcred)
                    Label9.Text = Math.Abs(tdebt)

                End If
                tbalance = tdebt + tcred

                ' A positive net is shown in Label27, and a negative one, as its absolute value,
                ' in Label21; zero puts "0" in both.
                If tbalance > 0 Then
                    Label27.Text = Math.Abs(tbalance)
                    Label21.Text = ""
                ElseIf tbalance < 0 Then
                    Label27.Text = ""
                    Label21.Text = Math.Abs(tbalance)

                ElseIf tbalance = 0 Then
                    Label27.Text = "0"
                    Label21.Text = "0"

                End If

                xx2 = tbalance

            ElseIf aend = "1" And Label20.Text = "ميزانية" Then

                ' For the balance-sheet title, the carried xx2 joins tcred when positive and tdebt
                ' when negative; the side totals are rounded along the way.
                tbalance = 0

                If xx2 > 0 Then

                    tcred = tcred + xx2

                    If tcred <> 0 Then
                        tcred = Format(tcred, count)
                    Else
                        tcred = 0
                    End If

                ElseIf xx2 < 0 Then

                    tcred = tcred

                    If tcred <> 0 Then
                        tcred = Format(tcred, count)
                    Else
                        tcred = 0
                    End If

                    tdebt = tdebt + xx2

                    If tdebt <> 0 Then
                        tdebt = Format(tdebt, count)
                    End If
                ElseIf xx2 = 0 Then

                    tcred = tcred

                    If tcred <> 0 Then
                        tcred = Format(tcred, count)
                    Else
                        tcred = 0
                    End If

                    tdebt = tdebt + xx2

                    If tdebt <> 0 Then
                        tdebt = Format(tdebt, count)
                    Else
                        tdebt = 0
                    End If
                End If

                Label8.Text = Math.Abs(tcred)
                Label9.Text = Math.Abs(tdebt)

            End If
            ' For every statement type, the net is recomputed from the final tdebt and tcred,
            ' rounded, and written to Label27 or Label21, replacing what the branches above set.
            tbalance = tdebt + tcred

            If tbalance <> 0 Then
                tbalance = Format(tbalance, count)
            Else
                tbalance = 0
            End If

            If tbalance > 0 Then
                Label27.Text = Math.Abs(tbalance)
                Label21.Text = ""
            ElseIf tbalance < 0 Then
                Label27.Text = ""
                Label21.Text = Math.Abs(tbalance)

            ElseIf tbalance = 0 Then
                Label27.Text = "0"
                Label21.Text = "0"

            End If
            ' The trading and manufacturing titles get their side totals shown here. Their net
            ' labels are set again from the same sum and reformatted further down.
            If Label20.Text = "متاجرة" Then
                Label8.Text = Math.Abs(tcred)
                Label9.Text = Math.Abs(tdebt)

                tbalance = tdebt + tcred

                If tbalance > 0 Then
                    Label27.Text = Math.Abs(tbalance)
                    Label21.Text = ""
                ElseIf tbalance < 0 Then
                    Label27.Text = ""
                    Label21.Text = Math.Abs(tbalance)

                ElseIf tbalance = 0 Then
                    Label27.Text = "0"
                    Label21.Text = "0"

                End If
            End If
            If Label20.Text = "تصنيع" Then
                Label8.Text = Math.Abs(tcred)
                Label9.Text = Math.Abs(tdebt)

                tbalance = tdebt + tcred

                If tbalance > 0 Then
                    Label27.Text = Math.Abs(tbalance)
                    Label21.Text = ""
                ElseIf tbalance < 0 Then
                    Label27.Text = ""
                    Label21.Text = Math.Abs(tbalance)

                ElseIf tbalance = 0 Then
                    Label27.Text = "0"
                    Label21.Text = "0"

                End If
            End If

            Dim dfdf, dfdfdf As Decimal : dfdf = 0 : dfdfdf = 0


            ' dfdf and dfdfdf are the absolute debit and credit totals, rounded, that go into the
            ' summary row.
            dfdf = CDec(Math.Abs(tdebt).ToString)
            dfdfdf = CDec(Math.Abs(tcred).ToString)

            If dfdf <> 0 Then
                dfdf = Format(dfdf, count)
            Else
                dfdf = 0
            End If

            If dfdfdf <> 0 Then
                dfdfdf = Format(dfdfdf, count)
            Else
                dfdfdf = 0
            End If
            ' A label is reformatted to the count pattern only when it holds a nonzero number;
            ' blank and zero texts stay as they are.
            If Label21.Text <> "" Then
                If Val(Label21.Text) <> 0 Then
                    Label21.Text = Format(Val(Label21.Text), count)
                End If
            End If

            If Label27.Text <> "" Then
                If Val(Label27.Text) <> 0 Then
                    Label27.Text = Format(Val(Label27.Text), count)
                End If
            End If

            ' A single tbalance row records debit, credit, the net from Label21 and Label27, the
            ' title, the period from strtdate to enddate and the form caption.
            Call insert_record1("tbalance", dfdf, dfdfdf, Label21.Text, Label20.Text.Trim, strtdate, enddate, Label27.Text, Me.Text, "")

            Dim tname1 As String = Nothing
            ' aend is compared with numbers here, so its text is converted. A value outside 1 to 4
            ' leaves tname1 as Nothing, which the comparison below treats as an empty text.
            If aend = 1 Then
                tname1 = "ميزانية"
            ElseIf aend = 2 Then
                tname1 = "أرباح وخسائر"
            ElseIf aend = 3 Then
                tname1 = "متاجرة"
            ElseIf aend = 4 Then
                tname1 = "تصنيع"
            End If

            ' tcom is removed only when the shown title differs from the statement type of aend;
            ' tfirst is removed on every run that reaches this point.
            If Label20.Text <> tname1 Then
                Call delet_record("tcom")
            End If
            Call delet_record("tfirst")
        Catch ex As Exception
            ' A failure anywhere above ends the run here with the message shown, so the tfirst
            ' removal is skipped and its rows remain.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2050")
        End Try
    End Sub

End Class
