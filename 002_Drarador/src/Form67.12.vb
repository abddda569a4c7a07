' Recalculates a grid of item rows and the totals shown on the form. Ending a cell edit runs
' DataGridView1_CellEndEdit, which rewrites the edited row's per-unit values and then calls tut.
' tut walks every row, sets net values as Column9 = Column7 - Column8 with Column3 as the
' multiplier, and sums the rows into labels. The shared flags bas653, bas191, bas618 and bas161
' select the rate mode and the way Column8 is entered. Both methods catch any exception and show
' it in a message box, so a failed recalculation leaves the rows and labels partly updated.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ZXing

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds each row's derived cells and all the totals from the current grid contents. It is
    ''' called after every cell edit, so each pass works from the stored cell values.
    ''' </summary>
    Sub tut()

        ' Decimal locals start at zero, so sub_tin can accumulate without an explicit reset.
        Dim dic, de, [let], s2, b, a1, sub_t_d, sub_t_f, sub_t_h, tot_d, tot_f, tot_h, tot_vat, tot_vat_f, tot_vat_h, zinbd, sub_tout, sub_tinb, sub_tin, sub_tbd875, dic_19, dic_8, ss, ss2, ss3, tot_bd875, zinbd_td, zinbd_tf, zinbd_th As Decimal

        Try

            ' When drdr is 1, the whole recalculation is skipped and the labels keep their
            ' previous values.
            If drdr = 1 Then
                Exit Sub
            End If




            Lap_datagridveiw1()

            [let] = 0
            de = 0
            dic_19 = 0
            dic_8 = 0

            ' cr11 is treated as the last row index, not a count, so the loop runs over rows 0 to
            ' cr11 inclusive.
            For H As Integer = 0 To cr11


                ' These are the baseline values; the rate branches below may overwrite Column9,
                ' Column10 and Column12.
                DataGridView1.Rows(H).Cells("Column9").Value = Val(DataGridView1.Rows(H).Cells("Column7").Value) - Val(DataGridView1.Rows(H).Cells("Column8").Value)
                ajmal = Val(DataGridView1.Rows(H).Cells("Column9").Value) * Val(DataGridView1.Rows(H).Cells("Column3").Value)
                DataGridView1.Rows(H).Cells("Column10").Value = ajmal.ToString(countn)
                DataGridView1.Rows(H).Cells("Column12").Value = Val(DataGridView1.Rows(H).Cells("Column7").Value) * Val(DataGridView1.Rows(H).Cells("Column3").Value)

                If bas653 = "1" Then

                    If bas191 = "1" Then


                        ' Rate-inclusive mode splits Column20 into a base a1 and a remainder
                        ' zinbd_tf, using the divisor ret_per gives for Column16. If that divisor
                        ' were 1.15 and Column20 were 115, then a1 = 100 and zinbd_tf = 15, and a
                        ' quantity of 2 adds 30 to dic_19.
                        b = ret_per(Val(DataGridView1.Rows(H).Cells("Column16").Value), 1)
                        a1 = Val(DataGridView1.Rows(H).Cells("Column20").Value) / b
                        ' Formatting with countn and assigning the string back to a Decimal rounds
                        ' to the precision that format shows.
                        a1 = a1.ToString(countn)
                        zinbd_tf = Val(DataGridView1.Rows(H).Cells("Column20").Value) - a1
                        zinbd_tf = zinbd_tf.ToString(countn)

                        s2 = zinbd_tf * Val(DataGridView1.Rows(H).Cells("Column3").Value)
                        s2 = s2.ToString(countn)
                        dic_19 = dic_19 + s2
                        DataGridView1.Rows(H).Cells("Column18").Value = s2

                        DataGridView1.Rows(H).Cells("Column9").Value = a1
                        DataGridView1.Rows(H).Cells("Column10").Value = (a1 * Val(DataGridView1.Rows(H).Cells("Column3").Value)).ToString(countn)
                        DataGridView1.Rows(H).Cells("Column12").Value = a1 * Val(DataGridView1.Rows(H).Cells("Column3").Value)

                        ' When Column25 is set, Column8 becomes Column25 - zinbd_tf - a1, which is
                        ' roughly Column25 minus Column20. Column7 is then rebuilt as base plus
                        ' that difference.
                        If Val(DataGridView1.Rows(H).Cells("Column25").Value) <> "0" Then

                            ss = Val(DataGridView1.Rows(H).Cells("Column25").Value) - zinbd_tf - a1
                            ss = ss.ToString(countn)
                            DataGridView1.Rows(H).Cells("Column8").Value = ss


                        End If


                        DataGridView1.Rows(H).Cells("Column7").Value = Val(DataGridView1.Rows(H).Cells("Column9").Value) + Val(DataGridView1.Rows(H).Cells("Column8").Value)

                        DataGridView1.Rows(H).Cells("Column22").Value = Val(DataGridView1.Rows(H).Cells("Column3").Value) * Val(DataGridView1.Rows(H).Cells("Column20").Value)


                    ElseIf bas191 = "2" Then

                        ' Rate-exclusive mode treats Column16 as a percent of the net price. For
                        ' Column9 = 100 and Column16 = 15, dic = 15 and Column20 = 115.
                        dic = Val(DataGridView1.Rows(H).Cells("Column9").Value) * Val(DataGridView1.Rows(H).Cells("Column16").Value) / 100
                        dic = dic.ToString(countn)

                        s2 = dic * Val(DataGridView1.Rows(H).Cells("Column3").Value)


                        ' Only rows whose Column23 is 1 add their amount to dic_19 and show it in
                        ' Column18.
                        If Val(DataGridView1.Rows(H).Cells("Column23").Value) = "1" Then
                            dic_19 = dic_19 + s2.ToString(countn)
                            DataGridView1.Rows(H).Cells("Column18").Value = s2
                        Else
                            DataGridView1.Rows(H).Cells("Column18").Value = 0
                        End If


                        a1 = Val(DataGridView1.Rows(H).Cells("Column9").Value)
                        a1 = a1.ToString(countn)

                        a1 += dic

                        DataGridView1.Rows(H).Cells("Column20").Value = a1

                        DataGridView1.Rows(H).Cells("Column22").Value = Val(DataGridView1.Rows(H).Cells("Column3").Value) * Val(DataGridView1.Rows(H).Cells("Column20").Value)

                    End If

                Else
                    ' With bas653 off, no rate amount is kept and Column22 uses the plain net
                    ' price.
                    DataGridView1.Rows(H).Cells("Column18").Value = 0
                    DataGridView1.Rows(H).Cells("Column22").Value = Val(DataGridView1.Rows(H).Cells("Column3").Value) * Val(DataGridView1.Rows(H).Cells("Column9").Value)
                End If


                ' [let] sums the per-unit Column7 values times quantity, and de sums Column8 times
                ' quantity. Label54 later shows their difference.
                [let] = [let] + (Val(DataGridView1.Rows(H).Cells("Column7").Value) * Val(DataGridView1.Rows(H).Cells("Column3").Value)).ToString(countn)
                de = de + Val(DataGridView1.Rows(H).Cells("Column8").Value) * Val(DataGridView1.Rows(H).Cells("Column3").Value)

                ' A blank Column26 is stored as 0 so that Column27 and sub_tin always receive a
                ' number.
                If Convert.ToString(DataGridView1.Rows(H).Cells("Column26").Value) = Nothing Or Convert.ToString(DataGridView1.Rows(H).Cells("Column26").Value).Trim() = "" Then
                    DataGridView1.Rows(H).Cells("Column26").Value = 0
                End If

                DataGridView1.Rows(H).Cells("Column27").Value = Val(DataGridView1.Rows(H).Cells("Column26").Value) * Val(DataGridView1.Rows(H).Cells("Column3").Value)
                sub_tin = sub_tin + Val(DataGridView1.Rows(H).Cells("Column27").Value)

            Next


            Label60.Text = sub_tin.ToString(countn)


            Label3.Text = [let]
            Label18.Text = de


            Label54.Text = Val(Label3.Text) - Val(Label18.Text)

            ' tot_af_d is a shared field, so the net total is visible outside this method.
            tot_af_d = [let] - de




            If bas653 = "1" Then
                If bas618 = "1" Then
                    ' The date is formatted as yyyy/MM/dd and compared as a string with bas719,
                    ' bas722 and bas725 in turn. The first threshold the date does not pass picks
                    ' the rate.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                    If datese_vat <= bas719 Then
                        Label42.Text = Val(Label54.Text) * bas654 / 100
                    ElseIf datese_vat <= bas722 Then
                        Label42.Text = Val(Label54.Text) * bas720 / 100
                    ElseIf datese_vat <= bas725 Then
                        Label42.Text = Val(Label54.Text) * bas723 / 100
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Label42.Text = Val(Label54.Text) * bas726 / 100
                    End If

                Else


                    ' When bas618 is not 1, Label42 takes the sum of the per-row amounts instead
                    ' of a rate on the net total.
                    Label42.Text = (dic_19.ToString(countn))
                End If


            Else
                Label42.Text = 0
            End If


            Label56.Text = Format(Val(Label54.Text) + Val(Label42.Text), countn)


            ' tot_af_Vat always adds dic_19, even when Label42 was computed from a date-based
            ' rate.
            tot_af_Vat = tot_af_d + (dic_19.ToString(countn))

            ' The total deductions combine the row values in Label18, the shared diiis, and
            ' whatever number is typed in TextBox2.
            Label17.Text = Val(Label18.Text) + diiis + Val(TextBox2.Text.Trim())

            If bas618 = "1" Then
                Label13.Text = Format(Val(Label3.Text) - (Val(Label17.Text)) + Val(Label42.Text), countn)
            Else
                Label13.Text = Format(Val(Label3.Text) - (Val(Label17.Text)) + Val(Label42.Text), countn)
            End If


            Label2.Text = Val(Label13.Text)
            Dim rt As Decimal

            ' Label20 shows TextBox5 minus the final total. For example, 500 entered against a
            ' total of 460 gives 40.
            rt = Val(TextBox5.Text.Trim()) - Val(Label13.Text.Trim())
            Label20.Text = rt.ToString(countn)


            ' Both counters show cr11 + 1 because cr11 is the last index.
            ToolStripLabel6.Text = (cr11 + 1)

            Label47.Text = (cr11 + 1)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3062")
        End Try

    End Sub

    ''' <summary>
    ''' Adjusts the edited row according to which column was edited, then calls tut to rebuild
    ''' everything.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            Dim a3, a8, a10, t, t5, a4, a5, a6, a7, a81, a11, b As Decimal

            ' If there is no current cell or row, the index falls back to 0, so row 0 or column 0
            ' is used.
            Try
                zx = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                zx = 0
            End Try
            Try
                uu = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0
            End Try



            ' For column index 5, Column10 and Column13 are computed from the shared d_price
            ' rather than from the row's own cells.
            If zx = 5 Then
                DataGridView1.Rows(uu).Cells("Column10").Value = CDbl((d_price) * Val(DataGridView1.Rows(uu).Cells("Column3").Value))
                DataGridView1.Rows(uu).Cells("Column13").Value = (d_price) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)

            End If

            If zx = 9 Then

                If bas191 = "1" Then

                    ' The >= 0 test runs first, so the ElseIf below is reached only for negative
                    ' values, which reset Column8 to 0.
                    If DataGridView1.Rows(uu).Cells("Column8").Value >= 0 Then
                        a1 = Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                        a2 = Val(DataGridView1.Rows(uu).Cells("Column25").Value)

                        ' In this mode Column8 is taken off Column25 to give the new Column20. For
                        ' Column25 = 120 and Column8 = 5, Column20 becomes 115 before it is split
                        ' by ret_per.
                        t5 = a2 - a1
                        DataGridView1.Rows(uu).Cells("Column20").Value = t5


                        DataGridView1.Rows(uu).Cells("Column22").Value = Val(DataGridView1.Rows(uu).Cells("Column20").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                        DataGridView1.Rows(uu).Cells("Column12").Value = (d_price) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                        DataGridView1.Rows(uu).Cells("Column10").Value = CDbl(Val(DataGridView1.Rows(uu).Cells("Column20").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value))

                        b = ret_per(DataGridView1.Rows(uu).Cells("Column16").Value, 1)
                        a3 = t5 / b
                        a3 = CDbl(a3.ToString(countn))
                        DataGridView1.Rows(uu).Cells("Column9").Value = a3
                        a5 = t5 - Val(DataGridView1.Rows(uu).Cells("Column9").Value)
                        DataGridView1.Rows(uu).Cells("Column18").Value = a5.ToString(countn) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                        a6 = Val(DataGridView1.Rows(uu).Cells("Column9").Value) + Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                        DataGridView1.Rows(uu).Cells("Column7").Value = CDbl(a6.ToString("N2"))

                        ' Column7 was rounded to two places, so Column8 is recomputed from it to
                        ' keep Column7 - Column9 exact.
                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) - Val(DataGridView1.Rows(uu).Cells("Column9").Value)


                    ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                        DataGridView1.Rows(uu).Cells("Column8").Value = 0
                        DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu).Cells("Column7").Value
                    End If


                ElseIf bas191 = "2" Then
                    ' bas161 chooses how Column8 is read: 1 as a percent, 2 as a divisor, 0 as an
                    ' amount.
                    If bas161 = 1 Then


                        If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then


                            a1 = Val(DataGridView1.Rows(uu).Cells("Column8").Value)

                            a1 = Val(DataGridView1.Rows(uu).Cells("Column7").Value)
                            ' For Column7 = 200 and Column8 = 10, a1 = 20 and Column9 = 180.
                            a1 = Val(DataGridView1.Rows(uu).Cells("Column8").Value) * Val(DataGridView1.Rows(uu).Cells("Column7").Value) / 100

                            toot = Val(DataGridView1.Rows(uu).Cells("Column7").Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(uu).Cells("Column9").Value = CDbl(toot)


                        ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(uu).Cells("Column8").Value = 0
                            DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu).Cells("Column7").Value
                        End If

                    ElseIf bas161 = 2 Then
                        If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then
                            ' For Column7 = 200 and Column8 = 4, Column9 = 50.
                            toot = Val(DataGridView1.Rows(uu).Cells("Column7").Value) / Val(DataGridView1.Rows(uu).Cells("Column8").Value)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(uu).Cells("Column9").Value = CDbl(toot)
                        ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(uu).Cells("Column8").Value = 0
                            DataGridView1.Rows(uu).Cells("Column9").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value)
                        End If
                    ElseIf bas161 = 0 Then
                        If DataGridView1.Rows(uu).Cells("Column8").Value > 0 Then
                            DataGridView1.Rows(uu).Cells("Column9").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) - (Val(DataGridView1.Rows(uu).Cells("Column8").Value))
                        ElseIf DataGridView1.Rows(uu).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(uu).Cells("Column8").Value = 0
                            DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu).Cells("Column7").Value
                        End If
                    End If
                    ' Column8 keeps the discount as an amount, so tut's Column7 - Column8 gives the
                    ' same net price.
                    DataGridView1.Rows(uu).Cells("Column8").Value = CDbl((Val(DataGridView1.Rows(uu).Cells("Column7").Value) - Val(DataGridView1.Rows(uu).Cells("Column9").Value)).ToString(countn))


                End If

                ' Column10 and Column12 are refreshed from the new Column9 and Column7 before tut
                ' recomputes the totals.
                ajmal = Val(DataGridView1.Rows(uu).Cells("Column9").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)

                DataGridView1.Rows(uu).Cells("Column10").Value = CDbl(ajmal.ToString(countn))
                ajmal8 = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                DataGridView1.Rows(uu).Cells("Column12").Value = CDbl(ajmal8.ToString(countn))

            End If

            ' tut reads Column7 and Column8 for every row, and in bas191 mode 1 it rebuilds
            ' Column9 from Column20. The values written above therefore matter through those
            ' cells.
            tut()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3063")
        End Try
    End Sub

End Class
