' Builds a layered account summary from treetable rows for one or two aend values. It clears
' tbalance, removes entries tied to accounts flagged cchek = 2, and places each account's bal in
' the tfirst column that matches its flength level. It then reads tfirst back, turns sum1..sum8
' into text signed relative to sum1, sends each row to tcredit or tdebt by the sign of sum1, and
' keeps running totals sumd (negatives) and sumc (positives). Those totals are combined with xx1
' or xx2 from earlier calls, shown on labels chosen by the Label20 caption, and written to
' tbalance before tfirst is emptied. An aend "2" call reads xx1 set by an aend "3" call, and an
' aend "1" call reads xx2 set by an aend "2" call, so the carried totals exist only if the calls
' run in that order.
Imports System.Data.SqlClient

Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' aend1 is read only when cb3 is 2. tname is used only at the end, when it is passed to
    ''' new_acounts.
    ''' </summary>
    Sub qcom1(ByVal aend As String, ByVal aend1 As String, ByVal tname As String)
        Dim acount As String

        ' sumd only ever receives negative sum1 values and sumc only positive ones, so sumd stays
        ' at or below 0 and sumc at or above 0. zz1 holds the sum1 value whose sign the other
        ' columns are compared against.
        Dim sumd As Decimal = 0
        Dim sumc As Decimal = 0
        Dim zz1 As Decimal = 0
        delet_record("tbalance")
        strSQL = "select * from treetable where aend = @aend order by fraction desc"
        ' When cb3 is 2, rows for either aend value are read together, still ordered by fraction
        ' in descending order.
        If cb3 = 2 Then
            strSQL = "select * from treetable where aend = @aend or aend = @aend1 order by fraction desc"
        End If
        '    '7*******( لتصفير الاحماليات ) *****

        Try
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            ' If(aend, "") keeps the parameter from being given Nothing when no value is passed
            ' in.
            data_adapter.SelectCommand.Parameters.AddWithValue("@aend", If(aend, ""))
            If cb3 = 2 Then
                data_adapter.SelectCommand.Parameters.AddWithValue("@aend1", If(aend1, ""))
            End If
            ' The mapping makes Fill name the result table "treetable", which the
            ' Tables("treetable") lookups below depend on.
            data_adapter.TableMappings.Add("Table", "treetable")
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kk1 is the last row index. An empty result gives -1, so neither loop runs and tfirst
            ' gets no rows.
            kk1 = data_set.Tables("treetable").Rows.Count - 1
            For i = 0 To kk1

                data_row = data_set.Tables("treetable").Rows.Item(i)
                ' This first pass finishes all deletions for cchek = 2 rows before any insert, so
                ' the second pass works on an already-pruned state.
                If data_row("cchek") = 2 Then
                    acount = data_row("acom")
                    acount = Modify_table(acount)
                    acount = Modify_table(acount)
                    acount = Modify_table(acount)
                    delet_record1(acount)
                End If
            Next i
            '''7*******( لتطبيق الترقيم على الاحماليات ) *****

            For i = 0 To kk1

                data_row = data_set.Tables("treetable").Rows.Item(i)
                seq = data_row("flength").ToString()


                '*******) لاضافة الاحماليات (*******
                acount = data_row("acom").ToString().Trim()
                ' bal and ran2..ran8 are read straight after fra runs, so their values for this
                ' row come from fra or from earlier shared state.
                fra(data_row("aprim").ToString().Trim(), data_row("acom").ToString().Trim())

                ' Level 1 rows are always inserted, even when bal is 0. Any other level is
                ' inserted only when bal is nonzero and its own ran flag is 0. For example, seq 3
                ' with ran3 = 0 and bal = 40 puts 40 in the third amount column.
                If seq = 1 Then
                    insert_record2("tfirst", acount, bal, 0, 0, 0, 0, 0, 0, 0)
                ElseIf bal <> 0 Then
                    If bal <> 0 Then
                        If ran2 = 0 And seq = 2 Then
                            insert_record2("tfirst", acount, 0, bal, 0, 0, 0, 0, 0, 0)
                        End If
                        If ran3 = 0 And seq = 3 Then
                            insert_record2("tfirst", acount, 0, 0, bal, 0, 0, 0, 0, 0)
                        End If
                        If ran4 = 0 And seq = 4 Then
                            insert_record2("tfirst", acount, 0, 0, 0, bal, 0, 0, 0, 0)
                        End If
                        If ran5 = 0 And seq = 5 Then
                            insert_record2("tfirst", acount, 0, 0, 0, 0, bal, 0, 0, 0)
                        End If
                        If ran6 = 0 And seq = 6 Then
                            insert_record2("tfirst", acount, 0, 0, 0, 0, 0, bal, 0, 0)
                        End If
                        If ran7 = 0 And seq = 7 Then
                            insert_record2("tfirst", acount, 0, 0, 0, 0, 0, 0, bal, 0)
                        End If
                        If ran8 = 0 And seq = 8 Then
                            insert_record2("tfirst", acount, 0, 0, 0, 0, 0, 0, 0, bal)
                        End If
                    End If

                End If
            Next i
        Catch exp As Exception
            ' After an error, tfirst is emptied and the run stops without writing a summary.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A2051")
            delet_record("tfirst")
            Exit Sub
        End Try

        Dim acomd7 As New DataSet()
        Dim strselas12 As String
        strselas12 = "select * from tfirst"

        oCmd.Connection.Open()
        Dim data_adapterd7 As SqlDataAdapter = New SqlClient.SqlDataAdapter(strselas12, CSQD)
        acomd7 = New DataSet()

        data_adapterd7.Fill(acomd7)
        ' kk is the last tfirst row index. When tfirst is empty it is -1, and the loop is skipped
        ' with both totals left at 0.
        kk = acomd7.Tables(0).Rows.Count - 1

        ' Rows are walked from last to first, so tcredit and tdebt receive them in reverse of the
        ' order Fill returned.
        For k = kk To 0 Step -1
            Dim str11, str33, str44, str55, str77, str88, str99, str88c As String
            Dim sumr As DataRow

            str11 = ""
            str33 = ""
            str44 = ""
            str55 = ""
            str77 = ""
            str88 = ""
            str99 = ""
            str88c = ""
            sumr = acomd7.Tables(0).Rows.Item(k)


            ' A negative sum1 marks the row for tcredit (ii = 0), a positive one for tdebt (ii =
            ' 1). When sum1 is 0, zz1 and ii keep the values from the row handled just before.
            If sumr("sum1") < 0 Then
                str11 = Math.Abs(sumr("sum1")).ToString
                sumd = sumd + sumr("sum1")
                zz1 = sumr("sum1")
                ii = 0
            ElseIf sumr("sum1") > 0 Then
                str11 = Math.Abs(sumr("sum1")).ToString
                sumc = sumc + sumr("sum1")
                zz1 = sumr("sum1")
                ii = 1
            Else
                str11 = sumr("sum1").ToString
            End If

20:
            ' The sign shown is relative to sum1. With zz1 = -50, sum2 = 20 gives "+20" and sum2 =
            ' -20 gives "20". When either value is 0 but the other is not, neither branch matches
            ' and str33 stays "".
            If Math.Sign(zz1) <> Math.Sign(sumr("sum2")) Then
                If Math.Sign(sumr("sum2")) = 1 And Math.Sign(zz1) = -1 Then
                    str33 = "+" & Math.Abs(sumr("sum2")).ToString
                ElseIf Math.Sign(sumr("sum2")) = -1 And Math.Sign(zz1) = 1 Then
                    str33 = "-" & Math.Abs(sumr("sum2")).ToString
                End If
            Else
                str33 = (Math.Sign(sumr("sum2")) * sumr("sum2")).ToString
            End If

            If Math.Sign(zz1) <> Math.Sign(sumr("sum3")) Then
                If Math.Sign(sumr("sum3")) = 1 And Math.Sign(zz1) = -1 Then
                    str55 = "+" & Math.Abs(sumr("sum3")).ToString
                ElseIf Math.Sign(sumr("sum3")) = -1 And Math.Sign(zz1) = 1 Then
                    str55 = "-" & Math.Abs(sumr("sum3")).ToString
                End If
            Else
                str55 = (Math.Sign(sumr("sum3")) * sumr("sum3")).ToString
            End If

            If Math.Sign(zz1) <> Math.Sign(sumr("sum4")) Then
                If Math.Sign(sumr("sum4")) = 1 And Math.Sign(zz1) = -1 Then
                    str77 = "+" & Math.Abs(sumr("sum4")).ToString
                ElseIf Math.Sign(sumr("sum4")) = -1 And Math.Sign(zz1) = 1 Then
                    str77 = "-" & Math.Abs(sumr("sum4")).ToString
                End If
            Else
                str77 = (Math.Sign(sumr("sum4")) * sumr("sum4")).ToString
            End If

            If Math.Sign(zz1) <> Math.Sign(sumr("sum5")) Then
                If Math.Sign(sumr("sum5")) = 1 And Math.Sign(zz1) = -1 Then
                    str99 = "+" & Math.Abs(sumr("sum5")).ToString
                ElseIf Math.Sign(sumr("sum5")) = -1 And Math.Sign(zz1) = 1 Then
                    str99 = "-" & Math.Abs(sumr("sum5")).ToString
                End If
            Else
                str99 = (Math.Sign(sumr("sum5")) * sumr("sum5")).ToString
            End If

            If Math.Sign(zz1) <> Math.Sign(sumr("sum6")) Then
                If Math.Sign(sumr("sum6")) = 1 And Math.Sign(zz1) = -1 Then
                    str88 = "+" & Math.Abs(sumr("sum6")).ToString
                ElseIf Math.Sign(sumr("sum6")) = -1 And Math.Sign(zz1) = 1 Then
                    str88 = "-" & Math.Abs(sumr("sum6")).ToString
                End If
            Else
                str88 = (Math.Sign(sumr("sum6")) * sumr("sum6")).ToString
            End If

            If Math.Sign(zz1) <> Math.Sign(sumr("sum7")) Then
                If Math.Sign(sumr("sum7")) = 1 And Math.Sign(zz1) = -1 Then
                    str88c = "+" & Math.Abs(sumr("sum7")).ToString
                ElseIf Math.Sign(sumr("sum7")) = -1 And Math.Sign(zz1) = 1 Then
                    str88c = "-" & Math.Abs(sumr("sum7")).ToString
                End If
            Else
                str88c = (Math.Sign(sumr("sum7")) * sumr("sum7")).ToString
            End If


            If Math.Sign(zz1) <> Math.Sign(sumr("sum8")) Then
                If Math.Sign(sumr("sum8")) = 1 And Math.Sign(zz1) = -1 Then
                    str44 = "+" & Math.Abs(sumr("sum8")).ToString
                ElseIf Math.Sign(sumr("sum8")) = -1 And Math.Sign(zz1) = 1 Then
                    str44 = "-" & Math.Abs(sumr("sum8")).ToString
                End If
            Else
                str44 = (Math.Sign(sumr("sum8")) * sumr("sum8")).ToString
            End If
            ' A zero amount shows as an empty cell. This also lets the all-empty test below find
            ' rows that have nothing to show.
            If str11 = "0" Or str11 = "+0" Or str11 = "-0" Then str11 = ""
            If str33 = "0" Or str33 = "+0" Or str33 = "-0" Then str33 = ""
            If str55 = "0" Or str55 = "+0" Or str55 = "-0" Then str55 = ""
            If str77 = "0" Or str77 = "+0" Or str77 = "-0" Then str77 = ""
            If str99 = "0" Or str99 = "+0" Or str99 = "-0" Then str99 = ""
            If str88 = "0" Or str88 = "+0" Or str88 = "-0" Then str88 = ""
            If str88c = "0" Or str88c = "+0" Or str88c = "-0" Then str88c = ""
            ' str44 is cleared by the same rule as the other columns, checked one form at a time.
            If str44 = "0" Then str44 = ""
            If str44 = "+0" Then str44 = ""
            If str44 = "-0" Then str44 = ""


            acount = sumr("acount")

            '8*******( ادراج البيانات في جدول tcredit ) *****

            If ii = 0 Then

                ' An all-empty row is skipped unless CheckBox1 is checked. In that case it is
                ' still inserted.
                If CheckBox1.Checked = False And str11 = "" And str33 = "" And str55 = "" And str77 = "" And str99 = "" And str88 = "" And str88c = "" And str44 = "" Then
                Else
                    insert_record("tcredit", acount, str11, str33, str55, str77, str99, str88, str88c, "")
                End If
            ElseIf ii = 1 Then

                If CheckBox1.Checked = False And str11 = "" And str33 = "" And str55 = "" And str77 = "" And str99 = "" And str88 = "" And str88c = "" And str44 = "" Then
                Else

                    insert_record("tdebt", acount, str11, str33, str55, str77, str99, str88, str88c, "")
                End If
            End If

30:
        Next k
        ' new_acounts runs only after every tfirst row has been written to tcredit or tdebt.
        new_acounts(tname)
        Dim rratat_sum As Decimal = 0
        ' Only aend "3" sets xx1 and only aend "2" sets xx2. The aend "2" total already includes
        ' the xx1 carried from the earlier call.
        If aend = "4" Then
            rratat_sum = sumd + sumc
            xx4 = rratat_sum
        ElseIf aend = "3" Then
            rratat_sum = sumd + sumc
            xx1 = rratat_sum
        ElseIf aend = "2" Then
            rratat_sum = sumd + sumc + xx1
            xx2 = rratat_sum
        End If

        ' xx1 is added to the side that matches its sign. Example: sumc = 500, sumd = -300, xx1 =
        ' 100 gives sumc 600 and a net of 300, shown in Label27 with Label21 left empty. That net
        ' then replaces xx2.
        If aend = "2" And Label20.Text = "أرباح وخسائر" Then
            rratat_sum = 0
            If xx1 > 0 Then
                sumc = sumc + xx1
                Label8.Text = Math.Abs(sumc)
                Label9.Text = Math.Abs(sumd)
            ElseIf xx1 < 0 Then
                sumd = sumd + xx1
                Label8.Text = Math.Abs(sumc)
                Label9.Text = Math.Abs(sumd)
            ElseIf xx1 = 0 Then
                Label8.Text = Math.Abs(sumc)
                Label9.Text = Math.Abs(sumd)
            End If
            rratat_sum = sumd + sumc
            If rratat_sum > 0 Then
                Label27.Text = Math.Abs(rratat_sum)
                Label21.Text = ""
            ElseIf rratat_sum < 0 Then
                Label27.Text = ""
                Label21.Text = Math.Abs(rratat_sum)
            ElseIf rratat_sum = 0 Then
                Label27.Text = "0"
                Label21.Text = "0"
            End If
            xx2 = rratat_sum

        ElseIf aend = "1" And Label20.Text = "ميزانية" Then
            rratat_sum = 0
            ' A positive xx2 is added to sumc. Otherwise it is added to sumd, where a zero xx2
            ' changes nothing.
            If xx2 > 0 Then
                sumc = sumc + xx2

            ElseIf xx2 < 0 Then
                sumc = sumc
                sumd = sumd + xx2
            ElseIf xx2 = 0 Then
                sumc = sumc
                sumd = sumd + xx2
            End If
            Label8.Text = Math.Abs(sumc)
            Label9.Text = Math.Abs(sumd)
        End If

        ' This runs for every aend and caption. It recomputes the net from the possibly adjusted
        ' sumd and sumc: a positive net goes to Label27, a negative one to Label21, and zero
        ' writes "0" to both.
        rratat_sum = sumd + sumc
        If rratat_sum > 0 Then
            Label27.Text = Math.Abs(rratat_sum)
            Label21.Text = ""
        ElseIf rratat_sum < 0 Then
            Label27.Text = ""
            Label21.Text = Math.Abs(rratat_sum)
        ElseIf rratat_sum = 0 Then
            Label27.Text = "0"
            Label21.Text = "0"
        End If

        ' For this caption, and for the one checked next, the labels show the raw totals with no
        ' carried xx1 or xx2 folded in.
        If Label20.Text = "متاجرة" Then
            Label8.Text = Math.Abs(sumc)
            Label9.Text = Math.Abs(sumd)
            rratat_sum = sumd + sumc

            If rratat_sum > 0 Then
                Label27.Text = Math.Abs(rratat_sum)
                Label21.Text = ""
            ElseIf rratat_sum < 0 Then
                Label27.Text = ""
                Label21.Text = Math.Abs(rratat_sum)
            ElseIf rratat_sum = 0 Then
                Label27.Text = "0"
                Label21.Text = "0"
            End If
        End If

        If Label20.Text = "تصنيع" Then
            Label8.Text = Math.Abs(sumc)
            Label9.Text = Math.Abs(sumd)
            rratat_sum = sumd + sumc

            If rratat_sum > 0 Then
                Label27.Text = Math.Abs(rratat_sum)
                Label21.Text = ""
            ElseIf rratat_sum < 0 Then
                Label27.Text = ""
                Label21.Text = Math.Abs(rratat_sum)
            ElseIf rratat_sum = 0 Then
                Label27.Text = "0"
                Label21.Text = "0"
            End If
        End If

        Dim sumdd As Decimal
        Dim sumcc As Decimal

        ' Only magnitudes are stored. The debit/credit side is carried by the column, not by the
        ' sign.
        sumdd = Math.Abs(sumd).ToString
        sumcc = Math.Abs(sumc).ToString

        If sumdd <> 0 Then
            sumdd = Format(sumdd, count)
        Else
            sumdd = 0
        End If

        If sumcc <> 0 Then
            sumcc = Format(sumcc, count)
        Else
            sumcc = 0
        End If
        ' Only nonzero label values are reformatted with count, so "" and "0" pass through as they
        ' are.
        If Label21.Text <> "" Then
            If Val(Label21.Text) <> 0 Then Label21.Text = Format(Val(Label21.Text), count)
        End If

        If Label27.Text <> "" Then
            If Val(Label27.Text) <> 0 Then Label27.Text = Format(Val(Label27.Text), count)
        End If

        ' The summary row combines the two totals, both net labels, the caption, the
        ' strtdate/enddate range and the form's title.
        insert_record1("tbalance", sumdd, sumcc, Label21.Text, Label20.Text.Trim, strtdate, enddate, Label27.Text, Me.Text, "")

        ' tcom is cleared only when the caption text differs from aend.
        If Label20.Text <> aend Then
            delet_record("tcom")
        End If

        ' tfirst is emptied on the normal path too, so the next call begins with no leftover rows.
        delet_record("tfirst")
    End Sub


End Class
