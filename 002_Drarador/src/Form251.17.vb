' Recomputes every row of DataGridView1 and then the form's totals from the quantity, amount and
' reduction columns, using a rate from Column29. Each row's net amount, line total, rate amount
' and per-unit gross are written back into the grid. When ToolStripComboBox3 is set, a second
' per-row amount is also worked out and summed. The flags bas191, bas653, bas738, dec_per and the
' checked radio button choose the formulas. Refdata runs only when the field first is zero and
' after Lap_datagridveiw1 has run. The sums then feed the labels and text boxes in a chain, each
' built from the one before.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Public Sub Refdata()
        Dim i As Integer
        Dim s1 As Decimal
        Dim s As Decimal
        Dim s2 As Decimal
        Dim s3 As Decimal
        Dim s4 As Decimal
        Dim s10 As Decimal
        Dim s33 As Decimal
        Dim s35 As Decimal
        Dim ty55 As Decimal
        Dim mam_25 As Decimal
        Dim ajm As Decimal
        Dim asd As Decimal
        Dim v_amo As Decimal
        Dim mjmer1 As Decimal
        Dim mjmer2 As Decimal
        Dim r_ah As Decimal
        Try
            Try
                ' CurrentRow is Nothing when the grid has no current row, so reading Index throws;
                ' the inner Catch then sets ron to zero and leaves before anything is
                ' recalculated. The Finally block still resets dec_per.
                Dim ssss As Integer = DataGridView1.CurrentRow.Index
                ' i keeps the current row's index. Inside the loop it is only compared with k to
                ' set dg_doo.
                i = CInt(ssss.ToString())
            Catch ex As Exception
                ron = CInt("0")
                Exit Sub
            End Try
            ' When first is not zero the whole recalculation is skipped, and only Tut and the two
            ' count labels below run.
            If first = CDbl("0") Then

                ' cr11 and cr12 are read straight after this call. The loop runs from 0 to cr12
                ' inclusive, so a negative cr12 gives no passes.
                Call Lap_datagridveiw1()

                ' A negative cr11 zeroes the displayed total and returns early. Tut is not called
                ' on this path, and TextBox40 keeps its text when bas738 is "2".
                If cr11 < 0 Then
                    Label22.Text = "0"
                    text_40 = 2
                    If bas738 <> "2" Then
                        TextBox40.Text = "0"
                    End If

                    Exit Sub
                End If
                ' The accumulators are fields and must be reset on each call. The Decimal locals
                ' such as ty55 and v_amo already start at zero every call.
                mjmer = CDec("0")
                mjme = CDec("0")
                mjmek = CDec("0")
                mjmer1 = 0
                mjmer2 = 0
                Dim jk As Integer = CInt("0")

                For k As Integer = jk To cr12

                    ' The checked radio button picks how Column8 reduces Column7 into Column9.
                    ' With RadioButton3 it is a percentage, with RadioButton4 a divisor, and with
                    ' RadioButton1 a flat amount. A Column8 of zero or below is rewritten as "0",
                    ' and Column7 is copied through unchanged.
                    If RadioButton3.Checked = True Then

                        If DataGridView1.Rows(k).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(k).Cells("Column8").Value)

                            a1 = Val(DataGridView1.Rows(k).Cells("Column7").Value)
                            ' Percentage mode: for Column7 = 200 and Column8 = 10, a1 = 20, so
                            ' Column9 becomes 180 after the countn rounding.
                            a1 = Val(DataGridView1.Rows(k).Cells("Column8").Value) * Val(DataGridView1.Rows(k).Cells("Column7").Value) / 100
                            toot = Val(DataGridView1.Rows(k).Cells("Column7").Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(k).Cells("Column9").Value = CDbl(toot)

                        ElseIf DataGridView1.Rows(k).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(k).Cells("Column8").Value = "0"
                            DataGridView1.Rows(k).Cells("Column9").Value = DataGridView1.Rows(k).Cells("Column7").Value

                        End If

                    ElseIf RadioButton4.Checked = True Then

                        If DataGridView1.Rows(k).Cells("Column8").Value > 0 Then
                            ' Divisor mode: for Column7 = 200 and Column8 = 4, Column9 becomes 50.
                            toot = Val(DataGridView1.Rows(k).Cells("Column7").Value) / Val(DataGridView1.Rows(k).Cells("Column8").Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(k).Cells("Column9").Value = CDbl(toot)

                        ElseIf DataGridView1.Rows(k).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(k).Cells("Column8").Value = "0"
                            DataGridView1.Rows(k).Cells("Column9").Value = Val(DataGridView1.Rows(k).Cells("Column7").Value)
                        End If

                    ElseIf RadioButton1.Checked = True Then

                        If Val(DataGridView1.Rows(k).Cells("Column8").Value) > 0 Then
                            ' Flat mode: for Column7 = 200 and Column8 = 10, Column9 becomes 190.
                            DataGridView1.Rows(k).Cells("Column9").Value = Val(DataGridView1.Rows(k).Cells("Column7").Value) - Val(DataGridView1.Rows(k).Cells("Column8").Value)

                        ElseIf Val(DataGridView1.Rows(k).Cells("Column8").Value) <= 0 Then
                            DataGridView1.Rows(k).Cells("Column8").Value = "0"
                            DataGridView1.Rows(k).Cells("Column9").Value = DataGridView1.Rows(k).Cells("Column7").Value
                        End If

                    End If
                    ' The line total is the net amount times the quantity in Column3. For 180 × 3
                    ' it is 540, and it is rounded with countn before being stored in Column10.
                    ajmal = (Val(DataGridView1.Rows(k).Cells("Column9").Value) * Val(DataGridView1.Rows(k).Cells("Column3").Value))

                    DataGridView1.Rows(k).Cells("Column10").Value = CDbl(ajmal.ToString(countn))

                    ' mjmer adds up the reduction per line times the quantity. In flat mode it is
                    ' taken straight from Column8. Otherwise it is Column7 minus Column9, so the
                    ' percentage example with quantity 3 adds (200 − 180) × 3 = 60.
                    If RadioButton1.Checked = True Then
                        mjmer = mjmer + (Val(DataGridView1.Rows(k).Cells("Column8").Value) * Val(DataGridView1.Rows(k).Cells("Column3").Value))
                    Else
                        mjmer = mjmer + ((DataGridView1.Rows(k).Cells("Column7").Value - DataGridView1.Rows(k).Cells("Column9").Value) * DataGridView1.Rows(k).Cells("Column3").Value)
                    End If

                    ' mjme sums quantity times Column7, rounding each line with countn, and later
                    ' fills Label22. mjmek sums Column3 plus Column14 and later fills Label216.
                    mjme111 = CDec("0") : mjme111 = (DataGridView1.Rows(k).Cells("Column3").Value * (DataGridView1.Rows(k).Cells("Column7").Value))
                    mjme = mjme + (mjme111.ToString(countn))
                    v_amo = v_amo + DataGridView1.Rows(k).Cells("Column10").Value
                    mjmek = mjmek + DataGridView1.Rows(k).Cells("Column3").Value + DataGridView1.Rows(k).Cells("Column14").Value

                    ' For either of these two ComboBox21 texts, no rate is worked out, and s3 is
                    ' zero at ty_ge.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        s3 = 0
                        GoTo ty_ge
                    End If

                    ' The rate is only worked out when bas653 is "1". Column55 chooses per row
                    ' whether it applies: codes 1 and 4 apply it, while 2, 3 and any other value
                    ' give zero.
                    If bas653 = "1" Then

                        If bas191 = "1" Then

                            ' When Column44 is hidden, or dec_per is 1, the rate is added on top
                            ' of Column9. Otherwise it is backed out of the amount already in
                            ' Column44. Because Finally resets dec_per to 0, a value of 1 affects
                            ' only a single call.
                            If Column44.Visible = False Or dec_per = 1 Then
                                If Val(DataGridView1.Rows(k).Cells("Column55").Value) = "1" Then
                                    s3 = Val(DataGridView1.Rows(k).Cells("Column9").Value) * Val(DataGridView1.Rows(k).Cells("Column29").Value) / 100
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "2" Then
                                    s3 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "3" Then
                                    s3 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "4" Then
                                    s3 = Val(DataGridView1.Rows(k).Cells("Column9").Value) * Val(DataGridView1.Rows(k).Cells("Column29").Value) / 100
                                Else
                                    s3 = 0
                                End If

                            Else
                                Pvat = Val(DataGridView1.Rows(k).Cells("Column29").Value)

                                ' v1per1 becomes 1 plus the rate as a fraction. "0" gives 1, "5"
                                ' gives "1.05", and "15" gives "1.15". Longer values such as 7.5
                                ' go through 1 + 7.5 / 100 = 1.075.
                                If Pvat = "0" Then
                                    v1per1 = 1
                                ElseIf Pvat.Length = 1 Then
                                    v1per1 = "1.0" & Pvat

                                ElseIf Pvat.Length = 2 Then
                                    v1per1 = "1." & Pvat
                                Else
                                    v1per1 = 1 + Val(Pvat) / 100
                                End If

                                If Val(DataGridView1.Rows(k).Cells("Column55").Value) = "1" Then
                                    ' Backing out: with Column44 = 115 and a rate of 15, s35 = 115
                                    ' / 1.15 = 100. s3 is then 115 − 100 = 15.
                                    s35 = Val(DataGridView1.Rows(k).Cells("Column44").Value) / v1per1
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "2" Then
                                    s35 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "3" Then
                                    s35 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "4" Then
                                    s35 = Val(DataGridView1.Rows(k).Cells("Column44").Value) / v1per1
                                Else
                                    s35 = 0
                                End If
                                s35 = CDbl(s35.ToString(countn))
                                ' When decm02 returns 5, decm01's result replaces the
                                ' countn-rounded value. The same test is repeated for each rate
                                ' amount and for the rate total.
                                If decm02(s35) = 5 Then

                                    s35 = decm01(s35)
                                Else
                                    s35 = CDbl(s35.ToString(countn))

                                End If

                                If Val(DataGridView1.Rows(k).Cells("Column55").Value) = "1" Then
                                    s3 = Val(DataGridView1.Rows(k).Cells("Column44").Value) - s35
                                    s3 = CDbl(s3.ToString(countn))
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "2" Then
                                    s3 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "3" Then
                                    s3 = 0
                                ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "4" Then
                                    s3 = Val(DataGridView1.Rows(k).Cells("Column44").Value) - s35
                                    s3 = CDbl(s3.ToString(countn))
                                Else
                                    s3 = 0
                                End If
                            End If

                        Else
                            Pvat = Val(DataGridView1.Rows(k).Cells("Column29").Value)

                            If Val(DataGridView1.Rows(k).Cells("Column55").Value) = "1" Then
                                ' Without bas191, the rate is simply the percentage of Column9.
                                ' For Column9 = 100 and a rate of 15, s35 and s3 are both 15.
                                s35 = Val(DataGridView1.Rows(k).Cells("Column9").Value) * Pvat / 100
                            ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "2" Then
                                s35 = 0
                            ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "3" Then
                                s35 = 0
                            ElseIf Val(DataGridView1.Rows(k).Cells("Column55").Value) = "4" Then
                                s35 = Val(DataGridView1.Rows(k).Cells("Column9").Value) * Pvat / 100
                            Else
                                s35 = 0
                            End If
                            If decm02(s35) = 5 Then
                                s35 = decm01(s35)
                            Else
                                s35 = CDbl(s35.ToString(countn))
                            End If
                            s3 = s35

                        End If
                    Else
                        s3 = 0
                    End If

ty_ge:

                    ' s33 keeps the per-unit rate amount, and s3 becomes the line's total, which
                    ' is the per-unit amount times Column3.
                    s33 = s3
                    s3 = (s3) * (Val(DataGridView1.Rows(k).Cells("Column3").Value))

                    DataGridView1.Rows(k).Cells("Column43").Value = CDbl(s3)

                    If i <> k Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    ' Column44 is set here to net plus per-unit rate. For the bas191 path, the s10
                    ' residue below is therefore measured against this new value, not the value
                    ' that was read for the backing out.
                    DataGridView1.Rows(k).Cells("Column44").Value = Val(DataGridView1.Rows(k).Cells("Column9").Value) + CDbl(s33)
                    ' For these two ComboBox21 texts the line's rate total is forced to zero. The
                    ' rounding checks are skipped, and ty55 gains nothing.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        s3 = 0
                        DataGridView1.Rows(k).Cells("Column43").Value = (s3)
                        ty55 = ty55 + s3
                        GoTo go_to
                    End If
                    mam_25 = (CDbl(s3) + Val(DataGridView1.Rows(k).Cells("Column10").Value))
                    If bas191 = "1" Then
                        If Val(DataGridView1.Rows(k).Cells("Column44").Value) = 0 Then
                            ' With Column44 zero, s10 is zero. When Column3 is not positive and
                            ' Column44 is non-zero, s10 keeps its value from the previous row
                            ' because it is declared outside the loop.
                            s10 = Val(DataGridView1.Rows(k).Cells("Column44").Value)
                        Else
                            If Val(DataGridView1.Rows(k).Cells("Column3").Value) > 0 Then
                                s10 = Val(DataGridView1.Rows(k).Cells("Column44").Value) - (CDbl(s33) + Val(DataGridView1.Rows(k).Cells("Column9").Value))
                            End If

                        End If
                        s10 = CDbl(s10.ToString(countn))

                        ' A zero residue stores s33 × Column3 in Column43 and adds the line to
                        ' ty55. A residue of 0.01 or less, including a negative one, either moves
                        ' into Column10 and Column7 when add1 is "p", or is added to the rate
                        ' through ajm. In that second case ty55 is not increased, and a larger
                        ' residue leaves Column43 as already set.
                        If CDbl(s10) = "0" Then
                            DataGridView1.Rows(k).Cells("Column10").Value = Val(DataGridView1.Rows(k).Cells("Column10").Value)
                            DataGridView1.Rows(k).Cells("Column7").Value = Val(DataGridView1.Rows(k).Cells("Column7").Value)
                            DataGridView1.Rows(k).Cells("Column43").Value = CDbl((s33) * DataGridView1.Rows(k).Cells("Column3").Value)
                            ty55 = ty55 + s3
                        ElseIf CDbl(s10) <= "0.01" Then
                            If add1 = "p" Then
                                DataGridView1.Rows(k).Cells("Column10").Value = Val(DataGridView1.Rows(k).Cells("Column10").Value) + CDbl(s10)
                                DataGridView1.Rows(k).Cells("Column7").Value = Val(DataGridView1.Rows(k).Cells("Column7").Value) + CDbl(s10)
                            Else
                                ajm = s3 + s10
                            End If
                            DataGridView1.Rows(k).Cells("Column43").Value = (ajm) * DataGridView1.Rows(k).Cells("Column3").Value
                        End If
                    Else

                        ' Here the check is whether Column44 equals Column10 plus Column43. s10 is
                        ' Column44 × quantity minus mam_25. For Column9 = 100, s33 = 15 and
                        ' quantity 2, this gives 230 − 230 = 0. Column43 finally receives s3, plus
                        ' the residue when it is 0.01 or less.
                        If Val(DataGridView1.Rows(k).Cells("Column44").Value) <> (Val(DataGridView1.Rows(k).Cells("Column10").Value) + Val(DataGridView1.Rows(k).Cells("Column43").Value)) Then
                            If Val(DataGridView1.Rows(k).Cells("Column44").Value) = 0 Then
                                s10 = Val(DataGridView1.Rows(k).Cells("Column44").Value)
                            Else
                                s10 = Val(DataGridView1.Rows(k).Cells("Column44").Value) * Val(DataGridView1.Rows(k).Cells("Column3").Value) - CDbl(mam_25)
                            End If
                            s10 = CDbl(s10.ToString(countn))

                            If CDbl(s10) = "0" Then
                                DataGridView1.Rows(k).Cells("Column10").Value = Val(DataGridView1.Rows(k).Cells("Column10").Value)
                                DataGridView1.Rows(k).Cells("Column7").Value = Val(DataGridView1.Rows(k).Cells("Column7").Value)
                                DataGridView1.Rows(k).Cells("Column43").Value = (s3) * DataGridView1.Rows(k).Cells("Column3").Value
                            ElseIf CDbl(s10) <= "0.01" Then
                                ajm = s3 + s10
                                s3 = ajm
                            End If

                            DataGridView1.Rows(k).Cells("Column43").Value = s3

                        Else
                            asd = (s3) * DataGridView1.Rows(k).Cells("Column3").Value
                            asd = CDbl(asd.ToString(countn))
                            DataGridView1.Rows(k).Cells("Column43").Value = asd
                        End If

                        ' ty55 collects each line's rate total. After the loop, its rounded value
                        ' goes to Label25.
                        ty55 = ty55 + s3

                    End If

go_to:

                    ' Column44 is rebuilt as a per-unit gross: net plus Column43 divided by
                    ' quantity. A quantity of zero or below would divide by zero, so such a line
                    ' gets 0. Column49 is then the gross times the quantity.
                    If Val(DataGridView1.Rows(k).Cells("Column3").Value) > 0 Then

                        Dim r_sa01 As Double = DataGridView1.Rows(k).Cells("Column9").Value + (Val(DataGridView1.Rows(k).Cells("Column43").Value) / Val(DataGridView1.Rows(k).Cells("Column3").Value))
                        r_ah = r_sa01
                    Else
                        r_ah = 0
                    End If

                    If i <> k Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2

                    DataGridView1.Rows(k).Cells("Column44").Value = (r_ah)
                    dg_doo = 2
                    DataGridView1.Rows(k).Cells("Column49").Value = Val(DataGridView1.Rows(k).Cells("Column44").Value) * Val(DataGridView1.Rows(k).Cells("Column3").Value)
                    ' The second per-row amount is only worked out when ToolStripComboBox3 has
                    ' text, and only for rows with a non-empty Column1. Column68 selects the
                    ' source of s1. Code 1 takes per_amou percent of Column9, or of Column9 minus
                    ' Column66 when Column62 is 2. Code 2 reuses the Column63 already stored. Code
                    ' 3 takes Column69 and falls back to the code 1 formula when it is zero.
                    If ToolStripComboBox3.Text <> "" Then

                        If DataGridView1.Rows(k).Cells("Column1").Value <> "" Then
                            s1 = 0
                            If Val(CDbl(DataGridView1.Rows(k).Cells("Column68").Value)) = "1" Then

                                If Val(CDbl(DataGridView1.Rows(k).Cells("Column62").Value)) = "1" Then
                                    s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value))

                                    ' For Column9 = 200 and per_amou = 5, s1 = 10, which is
                                    ' rounded to three decimals through the "N3" text.
                                    s1 = (s1 * per_amou) / 100
                                    s1 = CDbl(s1.ToString("N3"))
                                    s2 = s1 * Val(CDbl(DataGridView1.Rows(k).Cells("Column3").Value))
                                ElseIf Val(CDbl(DataGridView1.Rows(k).Cells("Column62").Value)) = 2 Then
                                    s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value)) - Val(CDbl(DataGridView1.Rows(k).Cells("Column66").Value))
                                    s1 = (s1 * per_amou) / 100
                                    s1 = CDbl(s1.ToString("N3"))
                                End If
                            ElseIf Val(CDbl(DataGridView1.Rows(k).Cells("Column68").Value)) = "2" Then
                                s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column63").Value))
                            ElseIf Val(CDbl(DataGridView1.Rows(k).Cells("Column68").Value)) = "3" Then
                                s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column69").Value))
                                DataGridView1.Rows(k).Cells("Column63").Value = s1
                                DataGridView1.Rows(k).Cells("Column64").Value = CDbl(s1) * Val(CDbl(DataGridView1.Rows(k).Cells("Column66").Value))
                                If s1 = 0 Then
                                    If Val(CDbl(DataGridView1.Rows(k).Cells("Column62").Value)) = "1" Then
                                        s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value))
                                        s1 = (s1 * per_amou) / 100
                                        s1 = CDbl(s1.ToString("N3"))

                                    ElseIf Val(CDbl(DataGridView1.Rows(k).Cells("Column62").Value)) = "2" Then
                                        s1 = Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value)) - Val(CDbl(DataGridView1.Rows(k).Cells("Column66").Value))
                                        s1 = (s1 * per_amou) / 100
                                        s1 = CDbl(s1.ToString("N3"))

                                    End If
                                End If

                            End If
                            ' s2 is the line amount, so s1 = 10 with quantity 3 gives 30. mjmer1
                            ' sums Column64 and mjmer2 sums Column66 × quantity, and the two fill
                            ' Label69 and Label72 after the loop.
                            s2 = (s1) * Val(CDbl(DataGridView1.Rows(k).Cells("Column3").Value))
                            DataGridView1.Rows(k).Cells("Column63").Value = s1
                            DataGridView1.Rows(k).Cells("Column64").Value = s2
                            mjmer1 = mjmer1 + DataGridView1.Rows(k).Cells("Column64").Value
                            If Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value)) = 0 Then
                                s4 = 0
                            Else
                                ' Column65 gives s1 as a percentage of Column9; 10 out of 200
                                ' gives 5.00. A zero Column9 gives 0 instead of dividing by zero.
                                s4 = (s1 * (100)) / Val(CDbl(DataGridView1.Rows(k).Cells("Column9").Value))
                                s4 = CDbl(s4.ToString("N2"))
                            End If
                            dg_doo = 2
                            DataGridView1.Rows(k).Cells("Column65").Value = (s4)
                            DataGridView1.Rows(k).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(k).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(k).Cells("Column3").Value))
                            mjmer2 = mjmer2 + DataGridView1.Rows(k).Cells("Column67").Value

                        End If
                    Else

                        ' Without ToolStripComboBox3 the three amount columns are zeroed and
                        ' Column67 is still recomputed. Neither mjmer1 nor mjmer2 is increased, so
                        ' both labels show 0.
                        If DataGridView1.Rows(k).Cells("Column1").Value <> "" Then
                            dg_doo = 2
                            DataGridView1.Rows(k).Cells("Column63").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(k).Cells("Column64").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(k).Cells("Column65").Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(k).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(k).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(k).Cells("Column3").Value))
                        End If

                    End If

                Next

                mjmer1 = CDbl(mjmer1.ToString("N3"))
                Label69.Text = CDbl(mjmer1.ToString(countn))
                mjmer2 = CDbl(mjmer2.ToString("N3"))
                Label72.Text = CDbl(mjmer2.ToString(countn))

                Label22.Text = CDbl(mjme.ToString(countn))

                ' TextBox40 takes the summed reduction only when bas738 is "1" or empty. When it
                ' is "2", the value typed in the box is kept, and so is Label25.
                If bas738 = "1" Or bas738 = "" Then
                    TextBox40.Text = mjmer
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If
                ' The totals chain: Label26 = Label22 − TextBox40, TextBox41 = Label26 + Label25,
                ' Label73 = TextBox41 − TextBox50, and TextBox17 = Label73 − TextBox51. For 1000,
                ' 100, 135, 35 and 0, this gives 900, 1035, 1000 and 1000.
                Label26.Text = (Val(Label22.Text) - Val(TextBox40.Text))
                If decm02(ty55) = 5 Then
                    s = decm01(ty55)
                Else
                    s = CDbl(ty55.ToString(countn))

                End If

                If bas738 = "2" Then
                    Label25.Text = Label25.Text
                Else
                    Label25.Text = s
                End If

                ' text_41 and tut_01 are set to 2 just before the writes that follow them.
                text_41 = 2
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                tut_01 = 2
                ' An empty text box counts as zero.
                Label73.Text = (Val(CDbl(If(TextBox41.Text.Trim = "", "0", TextBox41.Text.Trim))) - Val(CDbl(If(TextBox50.Text.Trim = "", "0", TextBox50.Text.Trim))))

                TextBox17.Text = (Val(CDbl(Label73.Text.Trim)) - Val(CDbl(If(TextBox51.Text.Trim = "", "0", TextBox51.Text.Trim))))

            End If
            ' Tut and the two labels run whether or not first allowed the recalculation. Label216
            ' then shows mjmek from the last run that reset it.
            Tut()
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            ' Any conversion or grid error stops the rest of the update and is reported in a
            ' message box. dec_per is still reset in Finally.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        Finally
            dec_per = 0
        End Try
    End Sub

End Class
