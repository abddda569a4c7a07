' Recalculates every invoice line in DataGridView1 and the invoice totals shown on the form.
' Refdata reads each row's price, discount, quantity and tax columns. It writes back the
' discounted price, line total, VAT, tax-inclusive price and a second per-line levy. It sums these
' into variables declared outside the method (mjme, mjmer, mjmek) and into a local VAT total.
' After the loop it fills the total labels and text boxes in a fixed order, because each later
' total is read back from an earlier control's text. Flags such as text_41, tut_01 and dg_doo are
' set just before the writes they go with, and dec_per is cleared when the method ends.
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a current row in DataGridView1: when there is none, reading its index throws, ron is
    ''' set to 0 and the method returns at once. The Finally block still runs on that path, so
    ''' dec_per is cleared there too. All recalculation is skipped unless first is "0", yet Tut and
    ''' the two count labels at the end are updated either way.
    ''' </summary>
    Public Sub Refdata()
        Dim rr As Integer
        Dim q As Decimal
        Dim jabbar As Decimal
        Dim jumma As Decimal
        Dim t As Decimal
        Dim jobr As Decimal
        Dim jjw As Decimal
        Dim jjk As Decimal
        Dim qq As Decimal
        Try
            Try
                Dim ajaj As Integer = DataGridView1.CurrentRow.Index
                Dim ajdd As String = ajaj.ToString()
                rr = CInt(ajdd)
            Catch ex As Exception
                ron = 0
                Exit Sub
            End Try
            If first = "0" Then
                Lap_datagridveiw1()
                ' A negative cr11 is treated as an empty grid. The gross total shows 0 and, unless
                ' bas738 is "2", the discount box is zeroed too; no other totals are recomputed.
                If cr11 < 0 Then
                    Label22.Text = "0"
                    text_40 = 2
                    If bas738 <> "2" Then
                        TextBox40.Text = "0"
                    End If
                    Exit Sub
                End If
                ' Running totals are reset so each call sums from zero: mjmer gathers the
                ' discount, mjme the gross value (quantity × price) and mjmek the quantity plus
                ' Column14. The VAT total t is a local and starts at zero on each call.
                mjmer = 0
                mjme = 0
                mjmek = 0
                Dim jumma_to As Decimal = Decimal.Zero
                Dim jumma_to11 As Decimal = Decimal.Zero
                ' Rows 0 through cr12 inclusive are processed. Column7 is the unit price, Column8
                ' the discount and Column3 the quantity. The checked radio button decides how
                ' Column8 turns into the discounted unit price Column9; if none of the three is
                ' checked, Column9 keeps its current value.
                For v As Integer = 0 To cr12
                    If RadioButton3.Checked Then
                        If DataGridView1.Rows(v).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(v).Cells("Column8").Value) 'الخصم نقود
                            a1 = Val(DataGridView1.Rows(v).Cells("Column7").Value) 'السعر
                            ' Column8 is a percentage here: price 200 with Column8 10 gives a1 =
                            ' 20 and Column9 = 180, rounded through the countn format.
                            a1 = (Val(DataGridView1.Rows(v).Cells("Column8").Value) * Val(DataGridView1.Rows(v).Cells("Column7").Value)) / 100
                            toot = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(v).Cells("Column9").Value = CDbl(toot) 'بعد
                        ElseIf DataGridView1.Rows(v).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = DataGridView1.Rows(v).Cells("Column7").Value
                        End If
                    ElseIf RadioButton4.Checked Then
                        If DataGridView1.Rows(v).Cells("Column8").Value > 0 Then
                            ' Column8 is a divisor in this mode: price 200 with Column8 4 gives
                            ' Column9 = 50.
                            toot = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) / (Val(DataGridView1.Rows(v).Cells("Column8").Value))
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(v).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(v).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                        End If
                    ElseIf RadioButton1.Checked Then
                        If Val(DataGridView1.Rows(v).Cells("Column8").Value) > 0 Then
                            ' Column8 is a fixed amount off each unit: 200 − 15 gives 185, and
                            ' this value is not rounded.
                            DataGridView1.Rows(v).Cells("Column9").Value = (Val(DataGridView1.Rows(v).Cells("Column7").Value)) - (Val(DataGridView1.Rows(v).Cells("Column8").Value))
                        ElseIf Val(DataGridView1.Rows(v).Cells("Column8").Value) <= 0 Then
                            DataGridView1.Rows(v).Cells("Column8").Value = "0"
                            DataGridView1.Rows(v).Cells("Column9").Value = DataGridView1.Rows(v).Cells("Column7").Value
                        End If
                    End If

                    ' Column10 is the line total before tax: discounted unit price times quantity,
                    ' rounded with countn.
                    ajmal = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value))
                    DataGridView1.Rows(v).Cells("Column10").Value = CDbl(ajmal.ToString(countn))

                    ' The discount total uses Column8 per unit only in amount mode. In the other
                    ' modes it uses the actual drop from Column7 to Column9, so 200 → 180 at
                    ' quantity 3 adds 60.
                    If RadioButton1.Checked Then
                        mjmer = mjmer + (Val(DataGridView1.Rows(v).Cells("Column8").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value))
                    Else
                        mjmer = mjmer + ((DataGridView1.Rows(v).Cells("Column7").Value - DataGridView1.Rows(v).Cells("Column9").Value) * DataGridView1.Rows(v).Cells("Column3").Value)
                    End If
                    mjme111 = 0
                    ' Gross value uses the undiscounted price, which is why Label22 later shows
                    ' the total before discount.
                    mjme111 = DataGridView1.Rows(v).Cells("Column3").Value * DataGridView1.Rows(v).Cells("Column7").Value
                    mjme = mjme + mjme111.ToString(countn)
                    jumma = jumma + DataGridView1.Rows(v).Cells("Column10").Value

                    mjmek = mjmek + DataGridView1.Rows(v).Cells("Column3").Value + DataGridView1.Rows(v).Cells("Column14").Value
                    Dim n As Decimal
                    ' Rows get no VAT when ComboBox21 holds either of these two categories, and
                    ' also when bas653 is not "1".
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        n = Decimal.Zero
                    Else
                        If bas653 = "1" Then
                            ' With bas191 "1", VAT is added on top of the net price when Column44
                            ' is hidden or dec_per is 1. Otherwise it is taken out of the
                            ' tax-inclusive price already in Column44. In both cases only Column55
                            ' types 1 and 4 are taxed.
                            If bas191 = "1" Then
                                If Column44.Visible = False Or dec_per = 1 Then
                                    '-----------بدون الضريبة
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        n = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column29").Value)) / 100
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        n = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Val(DataGridView1.Rows(v).Cells("Column29").Value)) / 100
                                    Else
                                        n = 0
                                    End If
                                Else
                                    ' VAT is taken out of the tax-inclusive price in Column44. A
                                    ' rate of "5" gives v1per1 1.05 and "15" gives 1.15. Any other
                                    ' rate is turned into the divisor the same way.
                                    Pvat = Val(DataGridView1.Rows(v).Cells("Column29").Value)
                                    If Pvat = "0" Then
                                        v1per1 = 1
                                    Else
                                        v1per1 = 1 + CDec(Pvat) / 100
                                    End If
                                    'إذا كان (1) - طبيعي - يتم حساب الضريبة على الكمية والسعر بدون خصم 
                                    '(2) - هدايا - لا يتم احتساب اي ضريبة  
                                    '(3) - مخزون تالف - لا يتم احتساب اي ضريبة  
                                    '(4) - مجانا - يتم احتساب الضريبة على الكمية والسعر بدون خصم 
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        ' jjw is the net unit price: Column44 115 at rate 15 gives
                                        ' 115 / 1.15 = 100, and n below becomes 115 − 100 = 15 VAT
                                        ' per unit.
                                        jjw = Val(DataGridView1.Rows(v).Cells("Column44").Value) / v1per1

                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        jjw = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        jjw = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        jjw = Val(DataGridView1.Rows(v).Cells("Column44").Value) / v1per1
                                    Else
                                        jjw = 0
                                    End If
                                    jjw = CDbl(jjw.ToString(countn))
                                    ' When decm02 returns 5 for the rounded value, decm01 supplies
                                    ' the result instead of plain countn rounding. The same choice
                                    ' is made for q and for the VAT total t.
                                    If CInt(decm02(jjw)) = 5 Then
                                        jjw = decm01(jjw)
                                    Else
                                        jjw = CDbl(jjw.ToString(countn))
                                    End If
                                    If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                        n = Val(DataGridView1.Rows(v).Cells("Column44").Value) - CDec(jjw)
                                        n = CDbl(n.ToString(countn))
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                        n = 0
                                    ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                        n = Val(DataGridView1.Rows(v).Cells("Column44").Value) - CDec(jjw)
                                        n = CDbl(n.ToString(countn))
                                    Else
                                        n = 0
                                    End If
                                End If
                            Else
                                ' With bas191 not "1", VAT is a plain percentage of the net unit
                                ' price Column9: 100 at rate 15 gives q = 15 for taxed types.
                                Pvat = Val(DataGridView1.Rows(v).Cells("Column29").Value)
                                If Val(DataGridView1.Rows(v).Cells("Column55").Value) = "1" Then
                                    q = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Pvat) / 100
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "2" Then
                                    q = 0
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "3" Then
                                    q = 0
                                ElseIf Val(DataGridView1.Rows(v).Cells("Column55").Value) = "4" Then
                                    q = (Val(DataGridView1.Rows(v).Cells("Column9").Value) * Pvat) / 100
                                Else
                                    q = 0
                                End If
                                If CInt(decm02(q)) = 5 Then
                                    q = decm01(q)
                                Else
                                    q = CDbl(q.ToString(countn))
                                End If
                                n = q
                            End If
                        Else
                            n = 0
                        End If
                    End If
                    ' حساب الضريبة على السعر
                    jjk = n
                    n = n * Val(DataGridView1.Rows(v).Cells("Column3").Value)
                    n = CDbl(n.ToString(countn))
                    DataGridView1.Rows(v).Cells("Column43").Value = CDbl(n)
                    If rr <> v Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    DataGridView1.Rows(v).Cells("Column44").Value = Val(DataGridView1.Rows(v).Cells("Column9").Value) + jjk 'بعد الضريبة
                    Dim kama As Decimal
                    Dim kakd As Decimal
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        n = Decimal.Zero
                        DataGridView1.Rows(v).Cells("Column43").Value = n
                        t = Decimal.Add(t, n)
                    Else
                        ' jabbar is the line total including VAT. The branches below compare the
                        ' stored inclusive price with net plus VAT and fold any difference of up
                        ' to 0.01 (negatives included) into the figures.
                        jabbar = n + Val(DataGridView1.Rows(v).Cells("Column10").Value) 'بعد الضريبة
                        If bas191 = "1" Then
                            ' مقرب واحد
                            If Val(DataGridView1.Rows(v).Cells("Column44").Value) = 0 Then
                                kama = Val(DataGridView1.Rows(v).Cells("Column44").Value)
                            ElseIf Val(DataGridView1.Rows(v).Cells("Column3").Value) > 0 Then
                                kama = Val(DataGridView1.Rows(v).Cells("Column44").Value) - (jjk + Val(DataGridView1.Rows(v).Cells("Column9").Value))
                            End If
                            kama = CDbl(kama.ToString(countn))
                            ' With no difference, Column43 becomes per-unit VAT times quantity and
                            ' t grows by the line VAT. Column10 and Column7 are rewritten as
                            ' numbers through Val.
                            If kama = 0 Then
                                DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value)
                                DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                                kakd = CDbl(jjk * DataGridView1.Rows(v).Cells("Column3").Value)
                                kakd = CDbl(kakd.ToString(countn))
                                DataGridView1.Rows(v).Cells("Column43").Value = kakd
                                t = Decimal.Add(t, n)
                            ElseIf kama <= 0.01 Then
                                If add1 = "p" Then
                                    DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value) + kama
                                    DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value) + kama
                                Else
                                    jobr = n + kama
                                End If
                                DataGridView1.Rows(v).Cells("Column43").Value = jobr * DataGridView1.Rows(v).Cells("Column3").Value
                            End If
                        Else
                            ' Worked example: Column9 100, quantity 2 and rate 15 give n 30,
                            ' Column10 200 and Column44 115. Column44 differs from 200 + 30, so
                            ' kama = 115 × 2 − 230 = 0, Column43 stays 30 and t grows by 30.
                            If Val(DataGridView1.Rows(v).Cells("Column44").Value) <> (Val(DataGridView1.Rows(v).Cells("Column10").Value) + Val(DataGridView1.Rows(v).Cells("Column43").Value)) Then
                                If Val(DataGridView1.Rows(v).Cells("Column44").Value) = 0 Then
                                    kama = Val(DataGridView1.Rows(v).Cells("Column44").Value)
                                Else
                                    kama = (Val(DataGridView1.Rows(v).Cells("Column44").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value)) - jabbar
                                End If
                                kama = CDbl(kama.ToString(countn))
                                If kama = 0 Then
                                    DataGridView1.Rows(v).Cells("Column10").Value = Val(DataGridView1.Rows(v).Cells("Column10").Value)
                                    DataGridView1.Rows(v).Cells("Column7").Value = Val(DataGridView1.Rows(v).Cells("Column7").Value)
                                    kakd = CDbl(n * DataGridView1.Rows(v).Cells("Column3").Value)
                                    kakd = CDbl(n.ToString(countn))
                                    DataGridView1.Rows(v).Cells("Column43").Value = kakd
                                ElseIf kama <= 0.01 Then
                                    jobr = n + kama
                                    n = jobr
                                End If
                                DataGridView1.Rows(v).Cells("Column43").Value = n
                                t = Decimal.Add(t, n)
                            Else
                                ' When the stored figures already agree, Column43 gets n times the
                                ' quantity, and t adds n.
                                Dim kama2 As Decimal = CDec(n * DataGridView1.Rows(v).Cells("Column3").Value)
                                kama2 = CDbl(kama2.ToString(countn))
                                DataGridView1.Rows(v).Cells("Column43").Value = kama2
                                t = Decimal.Add(t, n)
                            End If
                        End If
                    End If
                    Dim ddd As Decimal
                    ' Column44 is recomputed from the final line VAT: Column9 100 with Column43 30
                    ' at quantity 2 gives 115. A quantity of zero or less sets it to 0, which also
                    ' avoids dividing by zero.
                    If Val(DataGridView1.Rows(v).Cells("Column3").Value) > 0 Then
                        ddd = CDbl(DataGridView1.Rows(v).Cells("Column9").Value + (Val(DataGridView1.Rows(v).Cells("Column43").Value) / Val(DataGridView1.Rows(v).Cells("Column3").Value)))

                        ddd = CDec(ddd)
                    Else
                        ddd = 0
                    End If
                    If rr <> v Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    DataGridView1.Rows(v).Cells("Column44").Value = ddd 'بعد الضريبة
                    dg_doo = 2
                    ' Column49 is the line total including VAT, e.g. 115 × 2 = 230.
                    DataGridView1.Rows(v).Cells("Column49").Value = Val(DataGridView1.Rows(v).Cells("Column44").Value) * Val(DataGridView1.Rows(v).Cells("Column3").Value)
                    ' الضريبة على المبلغ
                    If ToolStripComboBox3.Text <> "" Then
                        If DataGridView1.Rows(v).Cells("Column1").Value <> "" Then
                            Dim kk As Decimal
                            qq = 0
                            If Val(CDbl(DataGridView1.Rows(v).Cells("Column68").Value)) = "1" Then
                                ' Column62 picks the base: 1 is the net unit price Column9 and 2
                                ' is Column9 minus Column66. Column9 50 at per_amou 10 gives qq 5,
                                ' rounded to three decimals.
                                If Val(CDbl(DataGridView1.Rows(v).Cells("Column62").Value)) = "1" Then
                                    qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value))
                                    qq = (qq * per_amou) / 100
                                    qq = CDbl(qq.ToString("N3"))
                                    kk = qq * Val(CDbl(DataGridView1.Rows(v).Cells("Column3").Value))
                                ElseIf Val(CDbl(DataGridView1.Rows(v).Cells("Column62").Value)) = 2 Then
                                    qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value)) - Val(CDbl(DataGridView1.Rows(v).Cells("Column66").Value))
                                    qq = (qq * per_amou) / 100
                                    qq = CDbl(qq.ToString("N3"))
                                End If
                            ElseIf Val(CDbl(DataGridView1.Rows(v).Cells("Column68").Value)) = "2" Then
                                qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column63").Value))
                            ElseIf Val(CDbl(DataGridView1.Rows(v).Cells("Column68").Value)) = "3" Then
                                ' Kind 3 copies Column69 into Column63 and sets Column64 to it
                                ' times Column66. If Column69 is 0 it falls back to the percentage
                                ' rule chosen by Column62, and Column64 is then overwritten below
                                ' with qq times quantity.
                                qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column69").Value))
                                dg_doo = 2
                                DataGridView1.Rows(v).Cells("Column63").Value = qq
                                dg_doo = 2
                                DataGridView1.Rows(v).Cells("Column64").Value = qq * Val(CDbl(DataGridView1.Rows(v).Cells("Column66").Value))
                                If qq = 0 Then
                                    If Val(CDbl(DataGridView1.Rows(v).Cells("Column62").Value)) = "1" Then
                                        qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value))
                                        qq = (qq * per_amou) / 100
                                        qq = CDbl(qq.ToString("N3"))
                                    ElseIf Val(CDbl(DataGridView1.Rows(v).Cells("Column62").Value)) = "2" Then
                                        qq = Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value)) - Val(CDbl(DataGridView1.Rows(v).Cells("Column66").Value))
                                        qq = (qq * per_amou) / 100
                                        qq = CDbl(qq.ToString("N3"))
                                    End If
                                End If
                            End If
                            ' Column64 holds the levy for the whole line (qq 5 at quantity 3 gives
                            ' 15) and feeds the Label69 total.
                            kk = qq * Val(CDbl(DataGridView1.Rows(v).Cells("Column3").Value))
                            DataGridView1.Rows(v).Cells("Column63").Value = qq
                            DataGridView1.Rows(v).Cells("Column64").Value = kk
                            jumma_to = jumma_to + DataGridView1.Rows(v).Cells("Column64").Value
                            Dim nnn As Decimal
                            ' Column65 shows the levy as a percent of the net unit price, to two
                            ' decimals: 5 on 50 gives 10. A zero net price gives 0 instead of a
                            ' division by zero.
                            If Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value)) <> 0 Then
                                nnn = (qq * 100) / Val(CDbl(DataGridView1.Rows(v).Cells("Column9").Value))
                                nnn = CDbl(nnn.ToString("N2"))
                            Else
                                nnn = 0
                            End If
                            dg_doo = 2
                            DataGridView1.Rows(v).Cells("Column65").Value = nnn
                        End If
                    Else
                        ' Without a levy selection, rows with Column1 set get zero in the levy
                        ' columns, so Label69 totals nothing for them.
                        If DataGridView1.Rows(v).Cells("Column1").Value <> "" Then
                            dg_doo = 2
                            DataGridView1.Rows(v).Cells("Column63").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(v).Cells("Column64").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(v).Cells("Column65").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(v).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(v).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(v).Cells("Column3").Value))
                        End If
                    End If
                    ' Column67 is Column66 times quantity for every row, whether or not a levy
                    ' applies, and its sum goes to Label72.
                    DataGridView1.Rows(v).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(v).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(v).Cells("Column3").Value))
                    jumma_to11 = jumma_to11 + Val(DataGridView1.Rows(v).Cells("Column67").Value)
                Next
                ' Totals are rounded to three decimals first, then through countn, before display.
                jumma_to = CDbl(jumma_to.ToString("N3"))
                Label69.Text = CDbl(jumma_to.ToString(countn))
                jumma_to11 = CDbl(jumma_to11.ToString("N3"))
                Label72.Text = CDbl(jumma_to11.ToString(countn))
                Label22.Text = CDbl(mjme.ToString(countn))
                ' The discount box is overwritten only when bas738 is "1" or empty; otherwise the
                ' value already in TextBox40 stays and is still used for Label26 below. Label2
                ' adds TextBox6 to the discount.
                If bas738 = "1" Or bas738 = "" Then
                    TextBox40.Text = CDbl(mjmer.ToString(countn))
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If
                ' Label26 is gross minus discount, read back from the label and box texts, so
                ' these assignments must stay in this order.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                Dim t1q1 As Decimal
                ' The VAT total t is rounded the same way as each line's VAT. With bas738 "2",
                ' Label25 keeps its current text and the computed total is dropped.
                If CInt(decm02(t)) = 5 Then
                    t1q1 = decm01(t)
                Else
                    t1q1 = CDbl(t.ToString(countn))
                End If
                If bas738 = "2" Then
                    Label25.Text = Label25.Text
                Else
                    Label25.Text = t1q1
                End If
                ' text_41 and tut_01 are set to 2 right before TextBox41 and TextBox17 are
                ' written. TextBox41 is net after discount plus VAT, and TextBox17 is that total
                ' minus TextBox6.
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                tut_01 = 2
                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If
            ' These run even when first is not "0". In that case mjmek was not reset or rebuilt
            ' here, so Label216 shows whatever it held before.
            Tut()
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            ' Any failure during the recalculation, such as a cell value that cannot be converted
            ' to a number, ends it with a warning box. Rows updated before the failure keep their
            ' new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        Finally
            ' dec_per is cleared on every exit, including the early returns, so setting it to 1
            ' changes the VAT rule for one call only.
            dec_per = 0
        End Try
    End Sub

End Class
