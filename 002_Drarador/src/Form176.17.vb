' Recalculates an invoice-style grid and its summary figures. Refdata walks the rows of
' DataGridView1 and, for each row, derives the discounted unit price, the line total, the per-unit
' and per-line tax and the tax-inclusive price, while adding up gross, discount, net, tax and
' quantity totals. It then calls Tut. RadioButton1, 3 or 4 selects the discount rule, and the same
' choice drives both methods. Tut reads back the totals Refdata wrote into Label22, TextBox40,
' Label33 and Label25, adds the extra discount from TextBox6 and TextBox18, and writes the amount
' due. Both methods share form-level fields such as countn, cr12 and mjmer, and they report
' exceptions in a message box instead of rethrowing them.
Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The full recalculation runs only when first equals "0"; otherwise only Tut and the two count
    ''' labels are refreshed from the values the fields already hold.
    ''' </summary>
    Public Sub Refdata()
        Try
            If first = "0" Then
                ' cr11 is checked right after Lap_datagridveiw1 runs. A negative value zeroes the
                ' gross and discount displays and leaves through Exit Sub, so Tut and the count
                ' labels are not refreshed on that path.
                Lap_datagridveiw1()
                If cr11 < 0 Then
                    Label22.Text = "0"
                    TextBox40.Text = "0"
                    Exit Sub
                End If

                ' ajmaly sums the line totals and vatSum sums the line tax, while the shared
                ' fields mjmer (discount), mjme (gross) and mjmek (quantities) are reset here
                ' before the loop.
                Dim ajmaly As Decimal = 0
                Dim vatSum As Decimal = 0
                mjmer = "0"
                mjme = "0"
                mjmek = "0"

                ' The bound is inclusive, so cr12 has to be the index of the last row; a row count
                ' here would make Rows(i) run past the end and throw.
                For i As Integer = 0 To cr12
                    ' RadioButton3 treats Column8 as a percentage of the unit price Column7: a
                    ' price of 200 with Column8 = 10 gives a discount of 20 and a Column9 price of
                    ' 180.
                    If RadioButton3.Checked Then
                        If DataGridView1.Rows(i).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(i).Cells("Column8").Value) 'العدد في السعر مختصر
                            a1 = Val(DataGridView1.Rows(i).Cells("Column7").Value) 'سعر الوحدة 
                            a1 = Val(DataGridView1.Rows(i).Cells("Column8").Value) * Val(DataGridView1.Rows(i).Cells("Column7").Value) / 100 'قيمة الحسم
                            toot = Val(DataGridView1.Rows(i).Cells("Column7").Value) - a1.ToString(countn) 'سعر الوحدة بعد الحسم
                            toot = toot.ToString(countn) 'سعر الوحدة بعد الحسم
                            DataGridView1.Rows(i).Cells("Column9").Value = Convert.ToDouble(toot) 'سعر الوحدة بعد الحسم
                        ElseIf DataGridView1.Rows(i).Cells("Column8").Value <= 0 Then
                            'قم بتغيير قيمة العدد تلقائيا الى0
                            DataGridView1.Rows(i).Cells("Column8").Value = "0"
                            ' A zero or negative discount is forced to "0" and the unit price is
                            ' carried over unchanged.
                            DataGridView1.Rows(i).Cells("Column9").Value = DataGridView1.Rows(i).Cells("Column7").Value
                        End If
                    ElseIf RadioButton4.Checked Then
                        ' RadioButton4 divides the unit price by Column8, so a Column8 of 2 turns
                        ' 200 into 100; the > 0 test keeps it from dividing by zero.
                        If DataGridView1.Rows(i).Cells("Column8").Value > 0 Then
                            toot = Val(DataGridView1.Rows(i).Cells("Column7").Value) / Val(DataGridView1.Rows(i).Cells("Column8").Value)
                            toot = toot.ToString(countn) 'سعر الوحدة بعد الحسم
                            DataGridView1.Rows(i).Cells("Column9").Value = Convert.ToDouble(toot) 'سعر الوحدة بعد الحسم
                        ElseIf DataGridView1.Rows(i).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(i).Cells("Column8").Value = "0"
                            DataGridView1.Rows(i).Cells("Column9").Value = Val(DataGridView1.Rows(i).Cells("Column7").Value)
                        End If
                    ElseIf RadioButton1.Checked Then
                        ' RadioButton1 subtracts Column8 as a fixed amount per unit: 200 with
                        ' Column8 = 15 gives 185.
                        If DataGridView1.Rows(i).Cells("Column8").Value > 0 Then
                            DataGridView1.Rows(i).Cells("Column9").Value = Val(DataGridView1.Rows(i).Cells("Column7").Value) - Val(DataGridView1.Rows(i).Cells("Column8").Value)
                        ElseIf DataGridView1.Rows(i).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(i).Cells("Column8").Value = "0"
                            DataGridView1.Rows(i).Cells("Column9").Value = DataGridView1.Rows(i).Cells("Column7").Value
                        End If
                    End If

                    ' The line total is the discounted unit price times the quantity in Column3,
                    ' rounded through countn; 180 at quantity 3 gives 540.
                    ajmal = Val(DataGridView1.Rows(i).Cells("Column9").Value) * Val(DataGridView1.Rows(i).Cells("Column3").Value)
                    DataGridView1.Rows(i).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                    ' Under RadioButton1 the discount total adds Column8 times quantity; the other
                    ' modes add the gap between the list price and the discounted price, so 200
                    ' and 180 at quantity 3 add 60.
                    If (RadioButton1.Checked) Then
                        mjmer += DataGridView1.Rows(i).Cells("Column8").Value * DataGridView1.Rows(i).Cells("Column3").Value
                    Else
                        mjmer += (DataGridView1.Rows(i).Cells("Column7").Value - DataGridView1.Rows(i).Cells("Column9").Value) * DataGridView1.Rows(i).Cells("Column3").Value
                    End If
                    mjme111 = 0
                    ' The gross total adds quantity times the undiscounted price, 3 × 200 = 600 in
                    ' the running example.
                    mjme111 = DataGridView1.Rows(i).Cells("Column3").Value * DataGridView1.Rows(i).Cells("Column7").Value
                    mjme += mjme111.ToString(countn)
                    ajmaly += DataGridView1.Rows(i).Cells("Column10").Value
                    ' mjmek adds both Column3 and Column14 for each row; it ends up in Label216.
                    mjmek = mjmek + DataGridView1.Rows(i).Cells("Column3").Value + DataGridView1.Rows(i).Cells("Column14").Value
                    Dim d As Decimal
                    ' Rows are untaxed whenever ComboBox21 holds either of these two texts,
                    ' whatever bas653 says.
                    If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                        d = 0
                    Else
                        If bas653 = "1" Then
                            With DataGridView1
                                ' A Column55 code of 0 or empty becomes 1, so such rows are taxed
                                ' like code 1; codes 3 and 4 and any other value give zero tax in
                                ' every branch.
                                If Val(.Rows(i).Cells("Column55").Value) = 0 Then .Rows(i).Cells("Column55").Value = 1
                                'ضريبة القيمة المضافة قبل شهر 11 // ضريبة القيمة المضافة في الاسعار قبل الضريبة 
                                If bas191 = "1" Then
                                    ' With Column44 hidden, the tax is Column9 × rate Column29 /
                                    ' 100, taken on the discounted price.
                                    If Column44.Visible = False Then 'ضريبة القيمة المضافة خاضعة
                                        If Val(.Rows(i).Cells("Column55").Value) = "1" Then 'بضاعة مهداة من قبل الشركة
                                            d = Val(.Rows(i).Cells("Column9").Value) * Val(.Rows(i).Cells("Column29").Value) / 100 'ضريبة القيمة المضافة
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "2" Then 'تخفيضات مكتسبة 
                                            d = Val(.Rows(i).Cells("Column9").Value) * Val(.Rows(i).Cells("Column29").Value) / 100 'ضريبة القيمة المضافة
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "3" Then 'ضريبة صفر ج 
                                            d = 0
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "4" Then 'ضريبة معفية 
                                            d = 0
                                        Else
                                            d = 0
                                        End If
                                    Else
                                        ' The rate text becomes a divisor: "0" gives 1, "5" gives
                                        ' 1.05 and "15" gives 1.15. A rate of three or more
                                        ' characters, such as 2.5 or 100, gives 1 plus the rate
                                        ' divided by 100.
                                        Pvat = Val(.Rows(i).Cells("Column29").Value)
                                        If Pvat = "0" Then
                                            v1per1 = 1
                                        ElseIf Pvat.Length = 1 Then
                                            v1per1 = "1.0" & Pvat
                                        ElseIf Pvat.Length = 2 Then
                                            v1per1 = "1." & Pvat
                                        Else
                                            v1per1 = 1 + Val(Pvat) / 100
                                        End If
                                        ' With Column44 visible, Column44 is read as a
                                        ' tax-inclusive price held from before this pass, and
                                        ' dividing by v1per1 gives the price before tax, e.g. 105
                                        ' / 1.05 = 100.
                                        Dim r21 As Decimal
                                        If Val(.Rows(i).Cells("Column55").Value) = "1" Then 'بضاعة مهداة من قبل الشركة
                                            r21 = Val(.Rows(i).Cells("Column44").Value) / v1per1 'ضريبة القيمة المضافة
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "2" Then 'تخفيضات مكتسبة 
                                            r21 = Val(.Rows(i).Cells("Column44").Value) / v1per1 'ضريبة القيمة المضافة
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "3" Then 'ضريبة صفر ج 
                                            r21 = 0
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "4" Then 'ضريبة معفية 
                                            r21 = 0
                                        Else
                                            r21 = 0
                                        End If
                                        ' r21 is rounded through countn before decm02 inspects it;
                                        ' decm01 replaces it when decm02 returns 5, otherwise it
                                        ' is rounded again.
                                        r21 = CDbl(r21.ToString(countn))
                                        'decm02 (التحقق من الرقم الخامس بعد العلامة بالنسبة للعملة الوطنية والأجنبية) 
                                        If CInt(decm02(r21)) = 5 Then 'decm01 (إضافة الرقم 5 الى نهاية الرقم للعملة الوطنية والأجنبية)
                                            r21 = decm01(r21)
                                        Else
                                            r21 = CDbl(r21.ToString(countn))
                                        End If

                                        ' The per-unit tax is the inclusive price minus its
                                        ' pre-tax part, so 105 and 100 give 5.
                                        If Val(.Rows(i).Cells("Column55").Value) = "1" Then 'بضاعة مهداة من قبل الشركة
                                            d = Val(.Rows(i).Cells("Column44").Value) - r21 'ضريبة القيمة المضافة
                                            d = CDbl(d.ToString(countn))
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "2" Then 'تخفيضات مكتسبة 
                                            d = Val(.Rows(i).Cells("Column44").Value) - r21 'ضريبة القيمة المضافة
                                            d = CDbl(d.ToString(countn))
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "3" Then 'ضريبة صفر ج 
                                            d = 0
                                        ElseIf Val(.Rows(i).Cells("Column55").Value) = "4" Then 'ضريبة معفية 
                                            d = 0
                                        Else
                                            d = 0
                                        End If
                                    End If
                                Else
                                    ' When bas191 is not "1", tax is taken on the discounted price
                                    ' Column9 whether or not Column44 is visible.
                                    Pvat = Val(.Rows(i).Cells("Column29").Value)
                                    Dim cds As Decimal
                                    If Val(.Rows(i).Cells("Column55").Value) = "1" Then 'بضاعة مهداة من قبل الشركة
                                        cds = Val(.Rows(i).Cells("Column9").Value) * Pvat / 100 'ضريبة القيمة المضافة
                                    ElseIf Val(.Rows(i).Cells("Column55").Value) = "2" Then 'تخفيضات مكتسبة 
                                        cds = Val(.Rows(i).Cells("Column9").Value) * Pvat / 100 'ضريبة القيمة المضافة
                                    ElseIf Val(.Rows(i).Cells("Column55").Value) = "3" Then 'ضريبة صفر ج 
                                        cds = 0
                                    ElseIf Val(.Rows(i).Cells("Column55").Value) = "4" Then 'ضريبة معفية 
                                        cds = 0
                                    Else
                                        cds = 0
                                    End If

                                    'decm02 (التحقق من الرقم الخامس بعد العلامة بالنسبة للعملة الوطنية والأجنبية) 
                                    If CInt(decm02(cds)) = 5 Then 'decm01 (إضافة الرقم 5 الى نهاية الرقم للعملة الوطنية والأجنبية)
                                        cds = decm01(cds)
                                    Else
                                        cds = CDbl(cds.ToString(countn))
                                    End If
                                    d = cds

                                End If
                            End With
                        Else
                            d = 0
                        End If
                    End If

                    ' dhk keeps the per-unit tax before d is scaled by the quantity; 5 per unit at
                    ' quantity 3 puts 15 into Column43.
                    Dim dhk As Decimal = d
                    d = d * Val(DataGridView1.Rows(i).Cells("Column3").Value)

                    d = CDbl(d.ToString(countn))

                    DataGridView1.Rows(i).Cells("Column43").Value = Convert.ToDouble(d)

                    dg_doo = 2
                    ' Column44 is overwritten only after the visible-Column44 branch has read it;
                    ' assigning it earlier would feed this pass's new price back into the tax it
                    ' was derived from.
                    DataGridView1.Rows(i).Cells("Column44").Value = Val(DataGridView1.Rows(i).Cells("Column9").Value) + dhk
                    ' Column49 holds the tax-inclusive line total, the inclusive unit price times
                    ' the quantity.
                    DataGridView1.Rows(i).Cells("Column49").Value = Val(DataGridView1.Rows(i).Cells("Column44").Value) * Val(DataGridView1.Rows(i).Cells("Column3").Value)

                    ' vatSum adds the line tax that has already been rounded, so the total equals
                    ' the sum of the values shown in Column43.
                    vatSum += d.ToString(countn)
                Next
                Label22.Text = CDbl(mjme.ToString(countn))
                TextBox40.Text = CDbl(mjmer.ToString(countn))
                ' Label26 is gross minus line discounts, computed from the displayed texts, e.g.
                ' 600 − 60 = 540.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                Label33.Text = CDbl(ajmaly.ToString(countn))
                ' Label25 changes only when bas653 is "1" or "0"; any other value leaves its
                ' previous text in place.
                If bas653 = "1" Then
                    Label25.Text = CDbl(vatSum.ToString(countn))
                ElseIf bas653 = "0" Then 'No
                    Label25.Text = 0
                End If
                ' TextBox41 is the net after line discounts plus the tax total.
                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

            End If
            ' Tut runs whether or not the full recalculation took place, using the labels as they
            ' stand.
            Tut()
            Label48.Text = cr12
            Label216.Text = mjmek

        Catch ex As Exception
            ' An exception, such as a failed conversion of a cell value, stops the remaining steps
            ' and is only shown to the user; cells and fields already updated keep their new
            ' values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        End Try
    End Sub

    ''' <summary>
    ''' Tut builds the total discount and the amount due from the totals Refdata displayed; its
    ''' local mjme shadows the shared field of the same name, so that field is left untouched.
    ''' </summary>
    Public Sub Tut()
        Try
            Dim mjme As Decimal
            ' RadioButton1 takes the line discounts in TextBox40 plus the extra amount in
            ' TextBox6; if no radio button is checked, mjme stays 0.
            If RadioButton1.Checked Then
                mjme = Val(TextBox40.Text) + Val(TextBox6.Text)
            ElseIf RadioButton3.Checked Then
                ' RadioButton3 adds TextBox18 percent of the net total Label33: a net of 540 at 10
                ' percent with line discounts of 60 and TextBox6 at 0 gives 54 + 60 = 114.
                mjme = Val(Label33.Text) * Val(TextBox18.Text) / 100 + (Val(TextBox40.Text) + Val(TextBox6.Text))
            ElseIf RadioButton4.Checked Then 'استخراج الحسم من المجموع
                ' Only a positive TextBox18 is used as a divisor: a net of 540 with TextBox18 = 2
                ' adds 540 − 270 = 270, while zero or a negative value is reset to "0" and adds
                ' nothing.
                If Val(TextBox18.Text) > 0 Then
                    mjme = Val(Label33.Text) - Val(Label33.Text) / Val(TextBox18.Text) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else
                    TextBox18.Text = "0"
                    mjme = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If
            End If

            ' Label26 is recomputed and rounded here because Tut can run without Refdata's
            ' recalculation.
            Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
            Label26.Text = CDbl(Val(Label26.Text).ToString(countn))
            Label2.Text = CDbl(mjme.ToString(countn))
            Dim y2 As Decimal = Val(Label25.Text)
            Label47.Text = CDbl(y2.ToString(countn))
            ' The amount due is gross plus tax minus the total discount, 600 + 0 − 114 = 486, and
            ' it is written to both Label34 and TextBox17.
            Dim dt As Decimal = Val(Label22.Text) + Val(Label47.Text) - mjme
            Label34.Text = CDbl(dt.ToString(countn))
            TextBox17.Text = CDbl(dt.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2549")
        End Try
    End Sub

End Class
