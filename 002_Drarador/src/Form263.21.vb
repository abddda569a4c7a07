' Recalculates every row of the invoice grid DataGridView1 and then the form's totals, in a single
' pass inside Refdata. For each row it derives the net unit price from the price and the discount,
' then the line net, the per-unit and line tax, and the gross unit and line values. It can also
' derive a per-unit amount driven by per_amou and the Column62–Column69 settings. The class fields
' mjmer, mjme and mjmek collect totals that are written to labels and text boxes after the loop.
' Radio buttons, ComboBox21 and several bas flag fields choose the formulas, and Tut is called
' once the row work is done.
Imports System
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms
Imports System.Runtime.InteropServices.Marshal
Imports System.String
Imports System.Object
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports Microsoft.VisualBasic
Imports DevComponents.DotNetBar.Controls
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Schedule
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.AdvTree
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Metro
Imports zxing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports AForge.Video.DirectShow
Imports AForge.Video
Partial Public Class Form263
    Inherits Form

    ''' <summary>
    ''' Rebuilds row values and totals in a fixed order: discount, net, tax, gross, per-unit amount,
    ''' then the totals. Later steps read cells written by earlier steps in the same row, so
    ''' reordering them changes the results.
    ''' </summary>
    Public Sub Refdata()
        Try
            Dim poo As Integer
            Dim tot_tot As Decimal
            Dim mjme1 As Decimal
            Dim io2 As Integer
            Try
                ' If the grid has no current row, CurrentRow is Nothing and this read throws. The
                ' method then leaves with ron set to "0", and the outer Finally still resets
                ' dec_per.
                poo = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                ron = "0"
                Return
            End Try
            ' Rows are recalculated only when first is "0". Any other value skips straight to Tut
            ' and the counter labels.
            If first = "0" Then
                Lap_datagridveiw1()
                ' A negative cr11 after Lap_datagridveiw1 is treated as an empty grid. The totals
                ' are zeroed and the method returns before the loop, but TextBox40 is left alone
                ' when bas738 is "2".
                If cr11 < 0 Then
                    Label22.Text = "0"
                    text_40 = 2
                    If bas738 <> "2" Then
                        TextBox40.Text = "0"
                    End If


                    Return
                End If
                ' These accumulators are class fields, so they are reset here to keep totals from
                ' building up across calls. mjme1, tot_tot, totot111, mamams1 and discc are local
                ' and start at zero on each call.
                mjmer = 0
                mjme = 0
                mjmek = 0
                Dim totot111 As Decimal = 0
                Dim mamams1 As Decimal = 0
                Dim discc As Decimal = 0
                ' The loop includes cr12, so cr12 must be the last row index, not the row count.
                For io2 = 0 To cr12
                    ' Variables declared with Dim inside the loop and no initializer keep their
                    ' value from the previous row, so mjme444, col44Diff and vat2 carry over
                    ' unless a branch assigns them.
                    Dim mjme444 As Decimal
                    Dim mjme222 As Decimal
                    Dim mjme555 As Decimal
                    Dim mjme333 As Decimal
                    Dim mkah2 As Decimal
                    Dim col44Diff As Decimal
                    Dim mjmer2 As Decimal
                    Dim vat2 As Decimal
                    Dim mamamam1 As Decimal


                    ' Column9 gets the net unit price from the Column7 price and the Column8
                    ' discount. RadioButton3 reads Column8 as a percent, RadioButton4 as a divisor
                    ' and RadioButton1 as a fixed amount. A zero or negative discount is rewritten
                    ' to "0", and the net then equals the price.
                    If RadioButton3.Checked = True Then

                        If DataGridView1.Rows(io2).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(io2).Cells("Column8").Value)

                            a1 = Val(DataGridView1.Rows(io2).Cells("Column7").Value)
                            ' Example: Column7 200 with Column8 10 gives a1 20, so Column9 is 180.
                            a1 = Val(DataGridView1.Rows(io2).Cells("Column8").Value) * Val(DataGridView1.Rows(io2).Cells("Column7").Value) / 100
                            toot = Val(DataGridView1.Rows(io2).Cells("Column7").Value) - a1.ToString(countn)

                            toot = toot.ToString(countn)
                            DataGridView1.Rows(io2).Cells("Column9").Value = CDbl(toot)


                        ElseIf DataGridView1.Rows(io2).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(io2).Cells("Column8").Value = "0"
                            DataGridView1.Rows(io2).Cells("Column9").Value = DataGridView1.Rows(io2).Cells("Column7").Value
                        End If
                    ElseIf RadioButton4.Checked = True Then
                        If DataGridView1.Rows(io2).Cells("Column8").Value > 0 Then
                            ' Column8 acts as a divisor, so a price of 200 with 4 gives 50.
                            toot = Val(DataGridView1.Rows(io2).Cells("Column7").Value) / Val(DataGridView1.Rows(io2).Cells("Column8").Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(io2).Cells("Column9").Value = CDbl(toot)

                        ElseIf DataGridView1.Rows(io2).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(io2).Cells("Column8").Value = "0"
                            DataGridView1.Rows(io2).Cells("Column9").Value = Val(DataGridView1.Rows(io2).Cells("Column7").Value)

                        End If
                    ElseIf RadioButton1.Checked = True Then
                        If Val(DataGridView1.Rows(io2).Cells("Column8").Value) > 0 Then
                            ' A fixed discount is subtracted per unit, so 200 minus 15 gives 185.
                            DataGridView1.Rows(io2).Cells("Column9").Value = Val(DataGridView1.Rows(io2).Cells("Column7").Value) - Val(DataGridView1.Rows(io2).Cells("Column8").Value)
                        ElseIf Val(DataGridView1.Rows(io2).Cells("Column8").Value) <= 0 Then
                            DataGridView1.Rows(io2).Cells("Column8").Value = "0"
                            DataGridView1.Rows(io2).Cells("Column9").Value = (DataGridView1.Rows(io2).Cells("Column7").Value)

                        End If
                    End If

                    ' The line net is the net unit price times the Column3 quantity, for example
                    ' 180 × 3 = 540, rounded with the countn format.
                    ajmal = Val(DataGridView1.Rows(io2).Cells("Column9").Value) * Val(DataGridView1.Rows(io2).Cells("Column3").Value)
                    DataGridView1.Rows(io2).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                    ' mjmer builds the total discount. Under RadioButton1 it adds the fixed amount
                    ' times the quantity; otherwise it adds (Column7 − Column9) times the
                    ' quantity. In the example that is (200 − 180) × 3 = 60.
                    If RadioButton1.Checked = True Then
                        mjmer = mjmer + (Val(DataGridView1.Rows(io2).Cells("Column8").Value) * Val(DataGridView1.Rows(io2).Cells("Column3").Value))
                    Else
                        mjmer = mjmer + ((DataGridView1.Rows(io2).Cells("Column7").Value - (DataGridView1.Rows(io2).Cells("Column9").Value)) * DataGridView1.Rows(io2).Cells("Column3").Value)
                    End If
                    mjme111 = 0
                    ' mjme sums the gross before discount (quantity × Column7), which becomes
                    ' Label22. mjmek adds Column3 plus Column14 for every row and is shown in
                    ' Label216.
                    mjme111 = DataGridView1.Rows(io2).Cells("Column3").Value * DataGridView1.Rows(io2).Cells("Column7").Value
                    mjme = mjme + (mjme111.ToString(countn))
                    totot111 = totot111 + (DataGridView1.Rows(io2).Cells("Column10").Value)
                    mjmek = mjmek + DataGridView1.Rows(io2).Cells("Column3").Value + (DataGridView1.Rows(io2).Cells("Column14").Value)

                    ' mjme444 first holds the per-unit tax. It is zero for either of the two
                    ' ComboBox21 categories named here and whenever bas653 is not "1". Column29 is
                    ' the rate, and Column55 picks the treatment: only 1 and 4 produce tax, while
                    ' 2, 3 and anything else give zero.
                    If (ComboBox21.Text = "مبيعات للمواطنين") Or (ComboBox21.Text = "الصادرات") Then
                        mjme444 = 0
                    ElseIf bas653 = "1" Then
                        If bas191 = "1" Then
                            ' When Column44 is hidden or dec_per is 1, tax is added on top of the
                            ' net. For example, 180 at a 15 rate gives 27 per unit.
                            If (Column44.Visible = False) Or (dec_per = 1) Then
                                If Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "1" Then
                                    mjme444 = Val(DataGridView1.Rows(io2).Cells("Column9").Value) * Val(DataGridView1.Rows(io2).Cells("Column29").Value) / 100
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "2" Then
                                    mjme444 = 0
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "3" Then
                                    mjme444 = 0
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "4" Then
                                    mjme444 = Val(DataGridView1.Rows(io2).Cells("Column9").Value) * Val(DataGridView1.Rows(io2).Cells("Column29").Value) / 100
                                Else
                                    mjme444 = 0
                                End If
                            Else

                                ' Otherwise Column44 is read as a tax-inclusive unit price and the
                                ' tax is taken out of it. For 115 at 15, v1per1 is 1.15, vat2 (the
                                ' net part) is 100, and the tax is 115 − 100 = 15.
                                Pvat = CStr(Val(DataGridView1.Rows(io2).Cells("Column29").Value))
                                If Pvat = "0" Then
                                    ' v1per1 is built as text from the whole-number rate: "5"
                                    ' becomes 1.05 and "15" becomes 1.15. Any other rate gives
                                    ' v1per1 as 1 plus the rate divided by 100.
                                    v1per1 = 1
                                ElseIf Pvat.Length = 1 Then
                                    v1per1 = "1.0" & Pvat
                                ElseIf Pvat.Length = 2 Then
                                    v1per1 = "1." & Pvat
                                Else
                                    v1per1 = 1 + Val(Pvat) / 100
                                End If
                                If Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "1" Then
                                    vat2 = Val(DataGridView1.Rows(io2).Cells("Column44").Value) / v1per1
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "2" Then
                                    vat2 = 00
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "3" Then
                                    vat2 = 0
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "4" Then
                                    vat2 = Val(DataGridView1.Rows(io2).Cells("Column44").Value) / v1per1
                                Else
                                    vat2 = 0
                                End If
                                vat2 = CDbl(vat2.ToString(countn))
                                ' When decm02 returns 5 for a value, the value goes through decm01
                                ' instead of the countn format. The same choice is made for vat1
                                ' and for mjme1 after the loop.
                                If CInt(decm02(vat2)) = 5 Then
                                    vat2 = decm01(vat2)
                                Else
                                    vat2 = CDbl((vat2).ToString(countn))
                                End If

                                If Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "1" Then
                                    mjme444 = Val(DataGridView1.Rows(io2).Cells("Column44").Value) - vat2
                                    mjme444 = CDbl(mjme444.ToString(countn))
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "2" Then
                                    mjme444 = 0
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "3" Then
                                    mjme444 = 0
                                ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "4" Then
                                    mjme444 = (Val(DataGridView1.Rows(io2).Cells("Column44").Value) - vat2)
                                    mjme444 = CDbl(mjme444.ToString(countn))
                                Else
                                    mjme444 = 0
                                End If
                            End If


                        Else
                            ' When bas191 is not "1", tax is always charged on top of Column9.
                            ' Pvat is text and is converted implicitly in the multiplication.
                            Dim vat1 As Decimal
                            Pvat = CStr(Val(DataGridView1.Rows(io2).Cells("Column29").Value))
                            If Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "1" Then
                                vat1 = Val(DataGridView1.Rows(io2).Cells("Column9").Value) * Pvat / 100
                            ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "2" Then
                                vat1 = 0
                            ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "3" Then
                                vat1 = 0
                            ElseIf Val(DataGridView1.Rows(io2).Cells("Column55").Value) = "4" Then
                                vat1 = Val(DataGridView1.Rows(io2).Cells("Column9").Value) * Pvat / 100
                            Else
                                vat1 = 0
                            End If

                            If CInt(decm02(vat1)) = 5 Then
                                vat1 = decm01(vat1)
                            Else
                                vat1 = CDbl((vat1).ToString(countn))
                            End If
                            mjme444 = vat1
                        End If
                    Else
                        mjme444 = 0
                    End If
                    ' mjme222 keeps the per-unit tax, while mjme444 becomes the rounded line tax
                    ' stored in Column43. With 27 per unit and a quantity of 3, the line tax is
                    ' 81.
                    mjme222 = mjme444
                    mjme444 = mjme444 * Val(DataGridView1.Rows(io2).Cells("Column3").Value)
                    mjme444 = CDbl(mjme444.ToString(countn))
                    DataGridView1.Rows(io2).Cells("Column43").Value = CDbl(mjme444)
                    If poo <> io2 Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    ' Column44 becomes the net unit price plus the per-unit tax, which is the
                    ' gross unit price that the checks below compare against.
                    DataGridView1.Rows(io2).Cells("Column44").Value = Val(DataGridView1.Rows(io2).Cells("Column9").Value) + mjme222


                    ' For the two exempt categories the line tax is forced to zero and nothing is
                    ' added to mjme1.
                    If (ComboBox21.Text = "مبيعات للمواطنين") Or (ComboBox21.Text = "الصادرات") Then
                        mjme444 = 0
                        DataGridView1.Rows(io2).Cells("Column43").Value = mjme444
                        mjme1 = mjme1 + mjme444
                    Else
                        ' mjme555 is the gross line: the line tax plus the Column10 line net.
                        mjme555 = mjme444 + Val(DataGridView1.Rows(io2).Cells("Column10").Value)

                        If (bas191 = "1") Then
                            ' Because Column44 was just set to Column9 plus the unit tax,
                            ' col44Diff is nonzero only through rounding or parsing. When Column3
                            ' is zero or less and Column44 is nonzero, col44Diff keeps the
                            ' previous row's value.
                            If (Val(DataGridView1.Rows(io2).Cells("Column44").Value) = 0) Then
                                col44Diff = Val(DataGridView1.Rows(io2).Cells("Column44").Value)
                            ElseIf (Val(DataGridView1.Rows(io2).Cells("Column3").Value) > 0) Then
                                col44Diff = Val(DataGridView1.Rows(io2).Cells("Column44").Value) - (mjme222 + Val(DataGridView1.Rows(io2).Cells("Column9").Value))
                            End If
                            col44Diff = CDbl(col44Diff.ToString(countn))
                            ' A zero difference sets Column43 to the unit tax times the quantity
                            ' and adds the line tax to mjme1. A difference of 0.01 or less,
                            ' including any negative one, is either added to Column10 and Column7
                            ' when add1 is "p" or added to the line tax otherwise. A larger
                            ' positive difference leaves Column43 as already set, and neither of
                            ' these two cases adds to mjme1.
                            If (col44Diff) = "0" Then
                                DataGridView1.Rows(io2).Cells("Column10").Value = Val(DataGridView1.Rows(io2).Cells("Column10").Value)
                                DataGridView1.Rows(io2).Cells("Column7").Value = Val(DataGridView1.Rows(io2).Cells("Column7").Value)

                                mkah2 = CDbl(mjme222 * DataGridView1.Rows(io2).Cells("Column3").Value)
                                mkah2 = CDbl(mkah2.ToString(countn))
                                DataGridView1.Rows(io2).Cells("Column43").Value = mkah2
                                mjme1 = mjme1 + mjme444
                            ElseIf (col44Diff <= "0.01") Then
                                If (add1 = "p") Then
                                    DataGridView1.Rows(io2).Cells("Column10").Value = Val(DataGridView1.Rows(io2).Cells("Column10").Value) + (col44Diff)
                                    DataGridView1.Rows(io2).Cells("Column7").Value = Val(DataGridView1.Rows(io2).Cells("Column7").Value) + (col44Diff)
                                Else
                                    tot_tot = mjme444 + col44Diff
                                End If
                                DataGridView1.Rows(io2).Cells("Column43").Value = tot_tot * DataGridView1.Rows(io2).Cells("Column3").Value
                            End If


                        Else
                            ' With bas191 other than "1", a row whose Column44 equals Column10
                            ' plus Column43 is kept as it is, and its tax is counted in mjme1.
                            If Val(DataGridView1.Rows(io2).Cells("Column44").Value) = (Val(DataGridView1.Rows(io2).Cells("Column10").Value) + Val(DataGridView1.Rows(io2).Cells("Column43").Value)) Then
                                mjme333 = mjme444 * DataGridView1.Rows(io2).Cells("Column3").Value
                                mjme333 = CDbl(mjme333.ToString(countn))
                                DataGridView1.Rows(io2).Cells("Column43").Value = mjme333
                                mjme1 = mjme1 + mjme444
                            Else
                                If Val(DataGridView1.Rows(io2).Cells("Column44").Value) = 0 Then
                                    col44Diff = Val(DataGridView1.Rows(io2).Cells("Column44").Value)
                                Else
                                    ' Otherwise the difference is the gross line (Column44 ×
                                    ' quantity) minus mjme555. For Column44 11.5 and a quantity of
                                    ' 3, the gross is 34.5. With Column10 30 and tax 4.49, mjme555
                                    ' is 34.49, so the difference is 0.01 and the tax rises to
                                    ' 4.50. Differences above 0.01 leave the tax unchanged, and
                                    ' every path here adds the tax to mjme1.
                                    col44Diff = (Val(DataGridView1.Rows(io2).Cells("Column44").Value) * Val(DataGridView1.Rows(io2).Cells("Column3").Value)) - (mjme555)
                                End If
                                col44Diff = CDbl(col44Diff.ToString(countn))
                                If (col44Diff) = "0" Then
                                    DataGridView1.Rows(io2).Cells("Column10").Value = Val(DataGridView1.Rows(io2).Cells("Column10").Value)
                                    DataGridView1.Rows(io2).Cells("Column7").Value = Val(DataGridView1.Rows(io2).Cells("Column7").Value)
                                    mkah2 = CDbl(mjme444 * DataGridView1.Rows(io2).Cells("Column3").Value)
                                    mkah2 = CDbl(mjme444.ToString(countn))
                                    DataGridView1.Rows(io2).Cells("Column43").Value = mkah2
                                ElseIf (col44Diff <= "0.01") Then
                                    tot_tot = mjme444 + col44Diff
                                    mjme444 = tot_tot
                                End If
                                DataGridView1.Rows(io2).Cells("Column43").Value = mjme444

                                mjme1 = mjme1 + mjme444
                            End If


                        End If
                    End If
                    ' Column44 is rebuilt from the final line tax as Column9 plus Column43 divided
                    ' by the quantity, for example 180 + 81 / 3 = 207. A quantity of zero or less
                    ' gives 0, which avoids dividing by zero.
                    If Val(DataGridView1.Rows(io2).Cells("Column3").Value) > 0 Then

                        mjmer2 = CDbl(DataGridView1.Rows(io2).Cells("Column9").Value + ((Val(DataGridView1.Rows(io2).Cells("Column43").Value)) / Val(DataGridView1.Rows(io2).Cells("Column3").Value)))

                        mjmer2 = mjmer2
                    Else
                        mjmer2 = 0
                    End If

                    If poo <> io2 Then
                        dg_doo = 2
                    Else
                        dg_doo = 1
                    End If
                    dg_doo = 2
                    DataGridView1.Rows(io2).Cells("Column44").Value = mjmer2
                    dg_doo = 2
                    ' Column49 is the gross line total, Column44 times Column3, for example 207 ×
                    ' 3 = 621.
                    DataGridView1.Rows(io2).Cells("Column49").Value = Val(DataGridView1.Rows(io2).Cells("Column44").Value) * Val(DataGridView1.Rows(io2).Cells("Column3").Value)

                    ' When ToolStripComboBox3 has text, each row with Column1 gets a per-unit
                    ' amount in Column63, that amount times the quantity in Column64, and its
                    ' percent of Column9 in Column65. Column68 picks the source: 1 uses per_amou
                    ' percent of Column9 (Column62 1) or of Column9 minus Column66 (Column62 2); 2
                    ' reuses Column63 as stored; 3 uses Column69 and falls back to the percent
                    ' rules when Column69 is zero. Any other Column68 value gives 0.
                    If ToolStripComboBox3.Text <> "" Then
                        If DataGridView1.Rows(io2).Cells("Column1").Value <> "" Then
                            Dim mamamam As Decimal
                            mamamam1 = 0

                            If Val(CDbl(DataGridView1.Rows(io2).Cells("Column68").Value)) = "1" Then
                                If Val(CDbl(DataGridView1.Rows(io2).Cells("Column62").Value)) = "1" Then
                                    mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value))
                                    ' Example: Column9 200 with per_amou 5 gives 10.000 per unit,
                                    ' rounded to three decimals.
                                    mamamam1 = mamamam1 * per_amou / 100
                                    mamamam1 = CDbl(mamamam1.ToString("N3"))
                                    mamamam = mamamam1 * Val(CDbl(DataGridView1.Rows(io2).Cells("Column3").Value))
                                ElseIf Val(CDbl(DataGridView1.Rows(io2).Cells("Column62").Value)) = 2 Then
                                    mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value)) - (Val(CDbl(DataGridView1.Rows(io2).Cells("Column66").Value)))
                                    mamamam1 = mamamam1 * per_amou / 100
                                    mamamam1 = CDbl(mamamam1.ToString("N3"))

                                End If
                            ElseIf Val(CDbl(DataGridView1.Rows(io2).Cells("Column68").Value)) = "2" Then
                                mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column63").Value))
                            ElseIf Val(CDbl(DataGridView1.Rows(io2).Cells("Column68").Value)) = "3" Then
                                mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column69").Value))
                                dg_doo = 2
                                DataGridView1.Rows(io2).Cells("Column63").Value = mamamam1

                                dg_doo = 2
                                DataGridView1.Rows(io2).Cells("Column64").Value = mamamam1 * Val(CDbl(DataGridView1.Rows(io2).Cells("Column66").Value))


                                If mamamam1 = 0 Then
                                    If Val(CDbl(DataGridView1.Rows(io2).Cells("Column62").Value)) = "1" Then
                                        mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value))
                                        mamamam1 = mamamam1 * per_amou / 100

                                        mamamam1 = CDbl(mamamam1.ToString("N3"))

                                    ElseIf Val(CDbl(DataGridView1.Rows(io2).Cells("Column62").Value)) = "2" Then
                                        mamamam1 = Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value)) - (Val(CDbl(DataGridView1.Rows(io2).Cells("Column66").Value)))
                                        mamamam1 = mamamam1 * per_amou / 100
                                        mamamam1 = CDbl(mamamam1.ToString("N3"))
                                    End If
                                End If

                            End If


                            ' These writes replace any Column63 and Column64 values set in the
                            ' Column68 = 3 branch above. mamams1 sums Column64 and is shown in
                            ' Label69.
                            mamamam = mamamam1 * Val(CDbl(DataGridView1.Rows(io2).Cells("Column3").Value))
                            DataGridView1.Rows(io2).Cells("Column63").Value = mamamam1
                            DataGridView1.Rows(io2).Cells("Column64").Value = mamamam
                            mamams1 = mamams1 + DataGridView1.Rows(io2).Cells("Column64").Value

                            Dim mamamam3 As Decimal
                            ' The percentage is the per-unit amount times 100 divided by Column9,
                            ' to two decimals, so 10 on 200 gives 5. A zero Column9 gives 0 rather
                            ' than dividing by zero.
                            If Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value)) <> 0 Then
                                mamamam3 = (mamamam1 * 100) / Val(CDbl(DataGridView1.Rows(io2).Cells("Column9").Value))
                                mamamam3 = CDbl(mamamam3.ToString("N2"))
                            Else
                                mamamam3 = 0


                            End If
                            dg_doo = 2
                            DataGridView1.Rows(io2).Cells("Column65").Value = mamamam3
                        End If
                    ElseIf DataGridView1.Rows(io2).Cells("Column1").Value <> "" Then
                        dg_doo = 2
                        DataGridView1.Rows(io2).Cells("Column63").Value = 0
                        dg_doo = 2
                        DataGridView1.Rows(io2).Cells("Column64").Value = 0
                        dg_doo = 2
                        DataGridView1.Rows(io2).Cells("Column65").Value = 0
                        dg_doo = 2
                        DataGridView1.Rows(io2).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(io2).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(io2).Cells("Column3").Value))

                    End If
                    ' Column67 is recomputed for every row as Column66 times the quantity,
                    ' whatever the branch above. It is summed into discc, which is shown in
                    ' Label72.
                    DataGridView1.Rows(io2).Cells("Column67").Value = Val(CDbl(DataGridView1.Rows(io2).Cells("Column66").Value)) * Val(CDbl(DataGridView1.Rows(io2).Cells("Column3").Value))
                    discc = discc + Val(DataGridView1.Rows(io2).Cells("Column67").Value)
                Next
                ' Totals are rounded to three decimals and then formatted with countn before
                ' display.
                mamams1 = CDbl(mamams1.ToString("N3"))
                Label69.Text = CDbl(mamams1.ToString(countn))
                discc = CDbl(discc.ToString("N3"))
                Label72.Text = CDbl(discc.ToString(countn))
                Label22.Text = CDbl(mjme.ToString(countn))

                ' TextBox40 takes the discount total only when bas738 is "1" or empty; for other
                ' values its current text is kept. Label2 is that discount plus TextBox6.
                If bas738 = "1" Or bas738 = "" Then
                    TextBox40.Text = CDbl(mjmer.ToString(countn))
                    Label2.Text = Val(TextBox40.Text.Trim) + Val(TextBox6.Text.Trim)
                End If

                ' Label26 is the gross minus TextBox40, for example 600 − 60 = 540. TextBox17 then
                ' subtracts TextBox6 as well.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text.Trim)
                If CInt(decm02(mjme1)) = 5 Then
                    mjme1 = decm01(mjme1)
                Else
                    mjme1 = CDbl(mjme1.ToString(countn))
                End If
                text_41 = 2
                tut_01 = 2
                TextBox17.Text = Val(Label26.Text) - Val(TextBox6.Text)
            End If
            ' Tut runs after every call that gets past the current-row check, whether or not the
            ' rows were recalculated. Label48 then shows the same cr12 used as the loop's upper
            ' bound.
            Call Tut()
            Label48.Text = cr12
            Label216.Text = mjmek
        Catch ex As Exception
            ' An exception stops the loop partway through. Rows already processed keep their new
            ' cell values, but the labels and text boxes after the loop are not updated.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2496")
        Finally
            ' dec_per is reset in Finally, early returns included, so setting it to 1 affects only
            ' a single call.
            dec_per = 0
        End Try

    End Sub
End Class
