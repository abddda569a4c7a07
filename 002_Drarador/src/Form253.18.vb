' Recomputes every line of the invoice grid DataGridView1 and then the invoice totals. The unit
' price after discount follows the checked radio button, and the tax follows the shared flags
' bas653, bas191, bas738 and dec_per, the ComboBox21 text and each row's Column55 code. Each row's
' derived cells are written back into the grid while running sums build up, and only after the
' loop are those sums written to the labels and text boxes. When first is not "0" the loop is
' skipped, but Tut and the two count labels still run. The Finally block clears dec_per after
' every call.
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refdata needs a current row in DataGridView1; without one it clears ron and leaves before
    ''' any cell, label or Tut call is touched.
    ''' </summary>
    Public Sub Refdata()
        Try

            Dim indexs As Integer
            Dim zm_index As Integer
            Try
                Dim indx As String
                ' CurrentRow is Nothing when the grid has no selected row, so reading Index throws
                ' and the catch below takes the early exit.
                indexs = DataGridView1.CurrentRow.Index
                indx = indexs.ToString
                ' zm_index goes through a string and Val and ends equal to the row index: row 3
                ' gives "3" and then 3.
                zm_index = Val(indx)
            Catch ex As Exception
                ' This Exit Sub sits inside the outer Try, so the outer Finally still runs and
                ' dec_per is cleared even on this path.
                ron = "0"
                Exit Sub
            End Try

            ' Only first = "0" triggers recalculation; any other value goes straight to Tut and
            ' the labels at the end.
            If first = "0" Then

                ' Lap_datagridveiw1 is called before cr11 and cr12 are read, so both are tested
                ' after that call.
                Lap_datagridveiw1()
                ' A negative cr11 zeroes Label22 and sets text_40. TextBox40 is cleared unless
                ' bas738 is "2", and the method exits before the loop, Tut and the count labels.
                If cr11 < 0 Then
                    Label22.Text = "0"
                    text_40 = 2
                    If bas738 = "2" Then
                    Else
                        TextBox40.Text = "0"


                    End If


                    Exit Sub
                End If

                ' The three accumulators restart at "0" on each pass, so totals reflect only the
                ' rows seen in this call.
                mjmer = "0"
                mjme = "0"
                mjmek = "0"

                ' t1 sums the line totals in Column10, t2 sums the Column64 amounts and t3 sums
                ' the Column67 amounts.
                Dim t1 As Decimal = 0
                Dim t2 As Decimal = 0
                Dim t3 As Decimal = 0

                ' dgsub_01 holds the unit tax and later the line tax, and dgsub01 keeps the unit
                ' tax. dgsub sums tax for the invoice. bgf is declared outside the loop, so it
                ' keeps its value from row to row.
                Dim dgsub_01 As Decimal = 0
                Dim dgsub As Decimal = 0
                Dim dgsub01 As Decimal = 0
                Dim bgf As Decimal = 0

                ' Rows 0 through cr12 are visited inclusively, so cr12 = 4 processes five rows. A
                ' cr12 at or past Rows.Count throws and ends in the message box below.
                For diwhend_01 = 0 To cr12


                    ' Percentage mode: Column9 = Column7 − Column7 × Column8 / 100, rounded with
                    ' the countn format. For example, 200 and 10 give a1 = 20 and Column9 = 180.
                    ' If no radio button is checked, Column9 keeps its current value.
                    If RadioButton3.Checked = True Then


                        If DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value > 0 Then
                            a1 = Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value)
                            a1 = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value)

                            a1 = Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value) / 100
                            toot = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = CDbl(toot)

                        ElseIf DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value <= 0 Then
                            ' A zero or negative discount is stored as "0", and the unit price
                            ' after discount copies Column7 unchanged.
                            DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value = "0"
                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        ' In this mode Column9 = Column7 / Column8, so 200 and 4 give 50. The
                        ' division is only reached when Column8 is positive.
                        If DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value > 0 Then
                            toot = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value) / Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value <= 0 Then
                            DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value = "0"
                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value)
                        End If


                    ElseIf RadioButton1.Checked = True Then
                        ' Fixed-amount mode subtracts Column8 from Column7, so 200 − 15 = 185. Val
                        ' makes empty cells count as 0.
                        If Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value) > 0 Then


                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value) - Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value)
                        ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value) <= 0 Then
                            DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value = "0"
                            DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value = DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value
                        End If
                    End If

                    ' The line total in Column10 is the unit price after discount times the
                    ' Column3 quantity, rounded with countn: 180 × 3 = 540.
                    ajmal = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)
                    DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value = CDbl(ajmal.ToString(countn))

                    ' mjmer sums the discount over all lines. In fixed mode it adds Column8 ×
                    ' quantity (15 × 3 = 45). Otherwise it adds (Column7 − Column9) × quantity, so
                    ' (200 − 180) × 3 = 60.
                    If RadioButton1.Checked = True Then

                        mjmer += Val(DataGridView1.Rows(diwhend_01).Cells(Column8.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)
                    Else



                        mjmer += (DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value - DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value

                    End If


                    mjme111 = "0"
                    ' mjme collects quantity × Column7 for every row, rounded with countn; it ends
                    ' up in Label22.
                    mjme111 = (DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value) * (DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value)
                    mjme += mjme111.ToString(countn)
                    t1 += (DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value)

                    ' mjmek adds Column3 and Column14 for each row and is shown in Label216 at the
                    ' end.
                    mjmek = mjmek + DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value + DataGridView1.Rows(diwhend_01).Cells(Column14.Index).Value


                    ' These two ComboBox21 entries force zero tax whatever the flags say; the same
                    ' two texts are checked again further down to clear Column43.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        Dim bas_dis As Decimal = 0
                        dgsub_01 = bas_dis
                    ElseIf bas653 = "1" Then
                        If bas191 = "1" Then

                            ' With Column44 hidden or dec_per = 1, tax comes from the net price.
                            ' Column55 codes 1 and 4 give Column9 × Column29 / 100, so 180 at 15
                            ' gives 27; codes 2, 3 and others give 0.
                            If Column44.Visible = False Or dec_per = 1 Then

                                If (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "1") Then

                                    dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column29.Index).Value) / 100
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "2") Then

                                    Dim bas_dis As Decimal = 0
                                    dgsub_01 = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "3") Then

                                    Dim bas_dis As Decimal = 0
                                    dgsub_01 = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "4") Then

                                    dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column29.Index).Value) / 100
                                Else

                                    dgsub_01 = 0
                                End If

                            Else

                                ' Otherwise Column44 is read as a price that includes tax, and
                                ' v1per1 becomes 1 plus the rate as a fraction. "0" gives 1, "5"
                                ' gives "1.05", "15" gives "1.15", and longer text such as "12.5"
                                ' gives 1.125.
                                Pvat = Val(DataGridView1.Rows(diwhend_01).Cells(Column29.Index).Value)

                                If Pvat = "0" Then
                                    v1per1 = 1
                                ElseIf Pvat.Length = 1 Then
                                    v1per1 = "1.0" & Pvat
                                ElseIf Pvat.Length = 2 Then
                                    v1per1 = "1." & Pvat
                                Else
                                    v1per1 = 1 + Val(Pvat) / 100
                                End If

                                ' aob is the pre-tax part of Column44 for codes 1 and 4: 115 /
                                ' 1.15 = 100.
                                Dim aob As Decimal
                                If (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "1") Then
                                    aob = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) / v1per1
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "2") Then

                                    Dim bas_dis As Decimal = 0
                                    aob = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "3") Then

                                    Dim bas_dis As Decimal = 0
                                    aob = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "4") Then

                                    aob = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) / v1per1
                                Else
                                    aob = 0
                                End If

                                aob = aob.ToString(countn)

                                ' When decm02 returns 5, the value is rounded by decm01 instead of
                                ' by countn formatting. The same choice recurs for the bas191 path
                                ' and for the invoice tax total.
                                If decm02(aob) = 5 Then

                                    aob = decm01(aob)
                                Else

                                    aob = aob.ToString(countn)
                                End If


                                ' The unit tax is the gross price minus its pre-tax part: 115 −
                                ' 100 = 15.
                                If (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "1") Then

                                    dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) - aob
                                    dgsub_01 = dgsub_01.ToString(countn)

                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "2") Then

                                    Dim bas_dis As Decimal = 0
                                    dgsub_01 = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "3") Then

                                    Dim bas_dis As Decimal = 0
                                    dgsub_01 = bas_dis
                                ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "4") Then

                                    dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) - aob

                                    dgsub_01 = dgsub_01.ToString(countn)
                                Else

                                    dgsub_01 = 0
                                End If

                            End If

                        Else

                            ' When bas191 is not "1", codes 1 and 4 always tax Column9 at the
                            ' Column29 rate, so 180 × 15 / 100 = 27.
                            Pvat = Val(DataGridView1.Rows(diwhend_01).Cells(Column29.Index).Value)

                            If (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "1") Then
                                dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * Pvat / 100

                            ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "2") Then

                                Dim bas_dis As Decimal = 0
                                dgsub_01 = bas_dis
                            ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "3") Then

                                Dim bas_dis As Decimal = 0
                                dgsub_01 = bas_dis
                            ElseIf (Val(DataGridView1.Rows(diwhend_01).Cells(Column55.Index).Value) = "4") Then

                                dgsub_01 = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) * Pvat / 100

                            Else

                                dgsub_01 = 0
                            End If

                            If decm02(dgsub_01) = 5 Then

                                dgsub_01 = decm01(dgsub_01)
                            Else

                                dgsub_01 = dgsub_01.ToString(countn)
                            End If

                        End If

                    Else

                        Dim bas_dis As Decimal = 0
                        dgsub_01 = bas_dis

                    End If


                    ' dgsub01 keeps the unit tax, while dgsub_01 becomes the line tax written to
                    ' Column43: 27 × 3 = 81.
                    dgsub01 = dgsub_01

                    dgsub_01 = dgsub_01 * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)
                    DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = CDbl(dgsub_01)
                    If Not zm_index = diwhend_01 Then
                        dg_doo = 2

                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    ' Column44 is reset to the gross unit price, 180 + 27 = 207. The consistency
                    ' checks below compare against this value.
                    DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) + (dgsub01)

                    ' For the zero-tax entries Column43 is cleared and dgsub gains 0.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        dgsub_01 = 0
                        DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = dgsub_01
                        dgsub = dgsub + dgsub_01
                    Else

                        ' addjub is the line tax plus the line total, 81 + 540 = 621, used by the
                        ' mismatch branch.
                        Dim addjub As Decimal = dgsub_01 + Val(DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value)


                        ' addjub11 is Column44 minus (unit tax + Column9). Because Column44 was
                        ' just set from those same values, it normally rounds to 0.
                        If bas191 = "1" Then
                            Dim addjub11 As Decimal
                            If Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) = 0 Then
                                addjub11 = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value)
                            ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value) > 0 Then
                                addjub11 = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) - (dgsub01 + Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value))

                            End If

                            addjub11 = addjub11.ToString(countn)
                            ' With no difference, Column43 becomes unit tax × quantity and the
                            ' line tax joins dgsub. Within this bas191 branch, this is the only
                            ' case that adds to dgsub.
                            If addjub11 = "0" Then
                                DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value)
                                DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value)
                                DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = CDbl(dgsub01 * DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)

                                dgsub = dgsub + dgsub_01

                            ElseIf addjub11 <= 0.01 Then

                                ' A difference of at most 0.01, including any negative one, is
                                ' handled here. With add1 = "p" it is added to both Column10 and
                                ' Column7; otherwise it is folded into bgf, and Column43 becomes
                                ' bgf × quantity.
                                If add1 = "p" Then

                                    DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value) + addjub11
                                    DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value) + addjub11
                                Else

                                    bgf = dgsub_01 + addjub11
                                End If

                                DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = bgf * DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value


                            End If


                        ElseIf Not Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) = Val(DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value) + Val(DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value) Then

                            'لو عندي سعر بعد الخصم ولم يساوي سعر الوحدة + سعر الوحدة (نسبة الخصم)

                            Dim addjub11 As Decimal
                            ' The gap is the gross unit price times quantity minus the line tax
                            ' plus line total. For example, 10.005 × 2 = 20.01 against 20.00
                            ' leaves 0.01.
                            If Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) = 0 Then
                                addjub11 = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value)
                            Else


                                addjub11 = (Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)) - addjub
                            End If

                            addjub11 = addjub11.ToString(countn)
                            ' Column43 written here is replaced by dgsub_01 below in every case of
                            ' this branch.
                            If addjub11 = "0" Then
                                DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column10.Index).Value)

                                DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column7.Index).Value)

                                DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = dgsub_01 * DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value

                            ElseIf addjub11 <= 0.01 Then

                                ' A gap of at most 0.01, or any negative gap, is absorbed into the
                                ' line tax so Column43 and dgsub match the gross amount; a larger
                                ' positive gap leaves the tax as computed.
                                bgf = dgsub_01 + addjub11
                                dgsub_01 = bgf

                            End If

                            DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = dgsub_01

                            dgsub = dgsub + dgsub_01

                        Else

                            ' The line is already consistent, so Column43 gets dgsub_01 × Column3
                            ' rounded with countn, and dgsub adds dgsub_01.
                            Dim mjme00 As Decimal
                            mjme00 = dgsub_01 * DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value
                            mjme00 = mjme00.ToString(countn)
                            DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value = mjme00
                            dgsub = dgsub + dgsub_01

                        End If
                    End If
                    Dim t111 As Decimal
                    ' The gross unit price is rebuilt from the line tax per unit, 180 + 81 / 3 =
                    ' 207. A zero or negative quantity gives 0, which avoids dividing by zero.
                    If Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value) > 0 Then
                        t111 = DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value + (Val(DataGridView1.Rows(diwhend_01).Cells(Column43.Index).Value) / Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value))
                        t111 = t111

                    Else

                        t111 = 0
                    End If
                    If Not zm_index = diwhend_01 Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value = t111
                    dg_doo = 2
                    ' Column49 is the gross line amount, 207 × 3 = 621.
                    DataGridView1.Rows(diwhend_01).Cells(Column49.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column44.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)

                    ' A non-empty ToolStripComboBox3 turns on the per-unit amount in Column63,
                    ' computed only for rows whose Column1 is filled.
                    If Not ToolStripComboBox3.Text = "" Then

                        If Not DataGridView1.Rows(diwhend_01).Cells(Column1.Index).Value = "" Then


                            Dim taghmel_tab As Decimal
                            Dim bmix As Decimal
                            taghmel_tab = 0
                            ' The Column68 code picks the source. Code 1 takes per_amou percent of
                            ' Column9 (Column62 = 1) or of Column9 − Column66 (Column62 = 2); code
                            ' 2 keeps Column63; code 3 reads Column69.
                            If Val(DataGridView1.Rows(diwhend_01).Cells(Column68.Index).Value) = "1" Then

                                If Val(DataGridView1.Rows(diwhend_01).Cells(Column62.Index).Value) = "1" Then
                                    taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value)
                                    'أخذ نسبة الخصم المدخلة
                                    taghmel_tab = taghmel_tab * per_amou / 100
                                    ' Formatting with "N3" rounds to three decimals before the
                                    ' value goes back into the Decimal: per_amou 5 on 180 gives
                                    ' 9.000.
                                    taghmel_tab = taghmel_tab.ToString("N3")
                                    'ضرب الوحدة * الكمية
                                    bmix = taghmel_tab * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)
                                ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column62.Index).Value) = 2 Then
                                    'سعر الوحدة - الخصم
                                    taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) - Val(DataGridView1.Rows(diwhend_01).Cells(Column66.Index).Value)
                                    'حساب نسبة الخصم
                                    taghmel_tab = taghmel_tab * per_amou / 100
                                    taghmel_tab = taghmel_tab.ToString("N3")
                                End If

                            ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column68.Index).Value) = "2" Then
                                taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column63.Index).Value)
                            ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column68.Index).Value) = "3" Then
                                ' Code 3 copies Column69 into Column63 and sets Column64 = amount
                                ' × Column66, but Column64 is overwritten with amount × quantity a
                                ' few steps later.
                                taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column69.Index).Value)
                                dg_doo = 2
                                DataGridView1.Rows(diwhend_01).Cells(Column63.Index).Value = taghmel_tab
                                dg_doo = 2
                                DataGridView1.Rows(diwhend_01).Cells(Column64.Index).Value = taghmel_tab * Val(DataGridView1.Rows(diwhend_01).Cells(Column66.Index).Value)
                                ' A zero amount from Column69 falls back to the same per_amou
                                ' percentage rule that code 1 uses.
                                If taghmel_tab = 0 Then

                                    If Val(DataGridView1.Rows(diwhend_01).Cells(Column62.Index).Value) = "1" Then
                                        taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value)
                                        'أخذ نسبة الخصم المدخلة
                                        taghmel_tab = taghmel_tab * per_amou / 100
                                        taghmel_tab = taghmel_tab.ToString("N3")

                                    ElseIf Val(DataGridView1.Rows(diwhend_01).Cells(Column62.Index).Value) = 2 Then
                                        'سعر الوحدة - الخصم
                                        taghmel_tab = Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) - Val(DataGridView1.Rows(diwhend_01).Cells(Column66.Index).Value)
                                        'حساب نسبة الخصم
                                        taghmel_tab = taghmel_tab * per_amou / 100
                                        taghmel_tab = taghmel_tab.ToString("N3")

                                    End If

                                End If
                            End If
                            ' bmix is the unit amount times quantity, 9 × 3 = 27, and t2 adds it
                            ' through Column64.
                            bmix = taghmel_tab * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)


                            DataGridView1.Rows(diwhend_01).Cells(Column63.Index).Value = taghmel_tab
                            DataGridView1.Rows(diwhend_01).Cells(Column64.Index).Value = bmix
                            t2 += DataGridView1.Rows(diwhend_01).Cells(Column64.Index).Value

                            Dim resa01 As Decimal
                            ' Column65 holds the amount as a percent of Column9, 9 × 100 / 180 =
                            ' 5.00, with 0 when the price is 0.
                            If Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value) <> 0 Then
                                resa01 = taghmel_tab * 100 / Val(DataGridView1.Rows(diwhend_01).Cells(Column9.Index).Value)
                                resa01 = resa01.ToString("N2")
                            Else

                                resa01 = 0
                            End If
                            dg_doo = 2
                            DataGridView1.Rows(diwhend_01).Cells(Column65.Index).Value = resa01

                            ' Column67 is Column66 × quantity and is added to t3 only on this
                            ' path.
                            DataGridView1.Rows(diwhend_01).Cells(Column67.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column66.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)


                            t3 += DataGridView1.Rows(diwhend_01).Cells(Column67.Index).Value
                        End If


                    Else

                        ' Without a ToolStripComboBox3 entry, named rows have Column63 to Column65
                        ' cleared; Column67 is still computed but is not added to t3.
                        If Not DataGridView1.Rows(diwhend_01).Cells(Column1.Index).Value = "" Then
                            dg_doo = 2
                            DataGridView1.Rows(diwhend_01).Cells(Column63.Index).Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(diwhend_01).Cells(Column64.Index).Value = 0
                            dg_doo = 2
                            DataGridView1.Rows(diwhend_01).Cells(Column65.Index).Value = 0

                            dg_doo = 2
                            DataGridView1.Rows(diwhend_01).Cells(Column67.Index).Value = Val(DataGridView1.Rows(diwhend_01).Cells(Column66.Index).Value) * Val(DataGridView1.Rows(diwhend_01).Cells(Column3.Index).Value)

                        End If

                    End If
                Next

                ' The summed amounts are rounded to three decimals, then formatted with countn for
                ' the labels.
                t2 = t2.ToString("N3")

                Label69.Text = CDbl(t2.ToString(countn))
                t3 = t3.ToString("N3")

                Label72.Text = CDbl(t3.ToString(countn))


                Label22.Text = CDbl(mjme.ToString(countn))


                ' TextBox40 receives the discount total only when bas738 is "1" or empty, and
                ' Label2 adds TextBox6 to it. When bas738 is "2", TextBox40 keeps its current
                ' text.
                If bas738 = "1" Or bas738 = "" Then


                    TextBox40.Text = mjmer
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)

                End If

                ' Label26 is gross minus discount: 600 − 60 = 540.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Dim t5 As Decimal
                If decm02(dgsub) = 5 Then

                    t5 = decm01(dgsub)
                Else

                    t5 = dgsub.ToString(countn)
                End If

                ' With bas738 = "2", Label25 keeps its current tax text; otherwise it shows the
                ' rounded tax total.
                If bas738 = "2" Then
                    Label25.Text = Label25.Text
                Else
                    Label25.Text = t5

                End If
                ' text_41 and tut_01 are set to 2 just before TextBox41 and TextBox17 change.
                text_41 = 2

                ' TextBox41 is net plus tax, 540 + 81 = 621, and TextBox17 is that figure minus
                ' TextBox6.
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)
                tut_01 = 2

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)
            End If
            ' Tut runs both after a full recalculation and when first is not "0".
            Tut()

            ' Label48 shows cr12 and Label216 shows mjmek on both paths.
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            ' Any failure, such as a cell that won't convert, is shown in a message box; rows
            ' already rewritten before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        Finally
            ' dec_per is cleared after every call, including early exits, so dec_per = 1 affects
            ' only one recalculation.
            dec_per = 0
        End Try
    End Sub
End Class
